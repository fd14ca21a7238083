Imports System.IO

''' <summary>
''' Saving a grid through frm_saving and clsSaving, translating a text, and viewing a page.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SaveTranslateTests
    Private f As frm_search_store
    Private folder As String

    <SetUp>
    Public Sub ShowForm()
        obj_config.ResetSetting()
        folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        f = TestHost.ShowSearchedForm("astro", True)
    End Sub

    <TearDown>
    Public Sub CloseForms()
        ' ToList copies the open forms first, because closing a form removes it from
        ' Application.OpenForms while the loop would still be walking it. Every window is closed,
        ' including translator and browser windows, so the counts in the next test start from
        ' zero.
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Close()
        Next
    End Sub

    ''' <summary>
    ''' Answers frm_saving with the format given, then the file dialog with the file given.
    ''' </summary>
    Private Function SaveAs(format As String, open_after_save As Boolean, file_name As String) As DialogWatcher
        ' The handler is called on each timer tick for every modal window not yet seen. Any window
        ' that is not frm_saving is taken to be the file dialog. Returning True marks the window
        ' as seen, so each window is answered only once.
        Return New DialogWatcher(Function(d)
                                     Dim saving As frm_saving = TryCast(d, frm_saving)
                                     If saving Is Nothing Then
                                         TestHost.AnswerFileDialog(d, file_name)
                                     ElseIf format = "" Then
                                         saving.Button1.PerformClick()
                                     Else
                                         ' The format picks the radio button by name, so "comma"
                                         ' finds radio_comma. Find searches nested containers, and
                                         ' (0) throws when no button of that name exists.
                                         CType(saving.Controls.Find("radio_" & format, True)(0), RadioButton).Checked = True
                                         saving.chk_open_after_save.Checked = open_after_save
                                         saving.btn_save.PerformClick()
                                     End If
                                     Return True
                                 End Function)
    End Function

    <Test>
    Public Sub Save_ListAsCommaText_WritesTheGridAndOpensItInNotepad()
        Dim file_name As String = Path.Combine(folder, "list.csv")
        ' The watcher has to be running before the handler is raised, because the handler blocks
        ' inside modal dialogs that only the watcher's timers can answer.
        Using watcher As DialogWatcher = SaveAs("comma", True, file_name)
            TestHost.Raise(f, "btn_save_list_to_csv_Click")
        End Using
        ' The saved text is read as UTF-16. The single "astro" hit gives exactly two lines: the
        ' header and one row.
        Dim lines() As String = File.ReadAllLines(file_name, Text.Encoding.Unicode)
        Assert.AreEqual(2, lines.Length)
        Assert.AreEqual("""Media/AppID"",""Media"",""Item"",""Image"",""Name"",""Genre"",""Date"",""Price"",""Image URL"",""Media URL"",""Image URL Hi""", lines(0))
        ' The Image cell is written as the bitmap's type name. StartsWith is used because more URL
        ' fields follow.
        StringAssert.StartsWith("""1001"",""iPhone Apps"",""1"",""System.Drawing.Bitmap"",""Astro Battle"",""Games"",""2012-05-14"",""$0.99"",""http://a1.mzstatic.com/image/1001/100x100.png""", lines(1))
        ' With open-after-save checked, the saved file is handed to an editor that logs the path
        ' it opened into the user profile. WaitForFile polls for that log.
        StringAssert.StartsWith(file_name, TestHost.WaitForFile(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "notepad.log")))
    End Sub

    <Test>
    Public Sub Save_ListAsXml_NamesElementsFromColumnsAndEscapesUrls()
        Dim file_name As String = Path.Combine(folder, "list.xml")
        Using watcher As DialogWatcher = SaveAs("xml", False, file_name)
            TestHost.Raise(f, "btn_save_list_to_csv_Click")
        End Using
        Dim row As Xml.XmlNode = LoadXml(file_name).SelectSingleNode("/Main/Rowdata")
        ' Element names are the column captions with spaces removed, and Media/AppID becomes ID.
        ' The Image column gets no element.
        Assert.AreEqual("ID,Media,Item,Name,Genre,Date,Price,ImageURL,MediaURL,ImageURLHi", String.Join(",", row.ChildNodes.Cast(Of Xml.XmlNode).Select(Function(n) n.Name)))
        ' URL values are percent-encoded: ':' becomes %3A and '/' becomes %2F.
        Assert.AreEqual("http%3A%2F%2Fitunes.apple.com%2Fus%2Fapp%2Fastro-battle%2Fid1001", row("MediaURL").InnerText)
    End Sub

    Private Function LoadXml(file_name As String) As Xml.XmlDocument
        Dim doc As New Xml.XmlDocument
        doc.Load(file_name)
        Return doc
    End Function

    <Test>
    Public Sub Save_QuotesValues_SkipsTheNewRow_AndNamesXmlElements()
        ' AllowUserToAddRows adds a blank new row at the end. The delimited save must skip it and
        ' write only the header and one data row.
        Dim grid As New DataGridView With {.AllowUserToAddRows = True}
        f.Controls.Add(grid)
        grid.Columns.Add("Title", "Title")
        grid.Columns.Add("Price (US)", "Price (US)")
        grid.Rows.Add("He said ""hi""", Nothing)
        Dim saving As New clsSaving
        Dim file_name As String = Path.Combine(folder, "rules.txt")
        Using watcher As New DialogWatcher(Function(d)
                                               TestHost.AnswerFileDialog(d, file_name)
                                               Return True
                                           End Function)
            ' Save returns the chosen path and puts the given string between fields. The inner
            ' quotes are doubled, so He said "hi" is written as "He said ""hi""".
            Assert.AreEqual(file_name, saving.Save(grid, "|"))
        End Using
        ' The empty Price (US) cell becomes an empty field with no quotes after the trailing "|".
        Assert.AreEqual({"""Title""|""Price (US)""", """He said """"hi""""""|"}, File.ReadAllLines(file_name, Text.Encoding.Unicode))

        grid.AllowUserToAddRows = False
        Using watcher As New DialogWatcher(Function(d)
                                               TestHost.AnswerFileDialog(d, file_name & ".xml")
                                               Return True
                                           End Function)
            ' Passing "xml" instead of a delimiter selects XML output.
            saving.Save(grid, "xml")
        End Using
        ' The expected XML has no element for the Price (US) column, whose cell is empty, and
        ' keeps the quote characters literal.
        Assert.AreEqual("<Rowdata><Title>He said ""hi""</Title></Rowdata>", LoadXml(file_name & ".xml").SelectSingleNode("/Main").InnerXml)
    End Sub

    <Test>
    Public Sub Save_CancelOrEmptyGrid_WritesNothing()
        Using watcher As DialogWatcher = SaveAs("", False, "")
            TestHost.Raise(f, "btn_save_list_to_csv_Click")
        End Using
        Using watcher As DialogWatcher = SaveAs("comma", False, "")
            ' The summary grid is empty on this form, so its save must not open even the choice
            ' dialog; the watcher therefore sees no window.
            TestHost.Raise(f, "Button3_Click_2")
            Assert.AreEqual(0, watcher.Seen.Count, "the empty summary grid opens no dialog")
        End Using
        ' Neither the cancelled save nor the empty save may leave a file in the per-test folder.
        Assert.IsEmpty(Directory.GetFiles(folder))
    End Sub

    <Test>
    Public Sub Translate_DoubleClickedTextOpensTheTranslator_EmptyTextNothing()
        f.tbx_description.Text = "Bonjour tout le monde"
        ' Double-clicking the description with text in it opens one translator window.
        TestHost.Raise(f, "tbx_description_DoubleClick")
        Assert.AreEqual(1, Application.OpenForms.OfType(Of frm_translate).Count())
        f.tbx_what_new.Text = ""
        ' The what's-new button with empty text must not open a second translator, so the count
        ' stays at 1.
        TestHost.Raise(f, "btn_whatsnew_translate_Click")
        Assert.AreEqual(1, Application.OpenForms.OfType(Of frm_translate).Count())

        Dim language As New clsTranslate
        ' Spaces are encoded as %20. "Detect language" maps to auto and English maps to en.
        Assert.AreEqual("http://translate.google.com/#auto/en/Bonjour%20tout%20le%20monde", language.ConstructTranslateURL("Bonjour tout le monde", language.GetCode("Detect language"), language.GetCode("English")))
        Assert.AreEqual("ja", language.GetCode("japanese"))
        ' GetCode ignores case ("japanese" gives ja), and an unknown name falls back to en.
        Assert.AreEqual("en", language.GetCode("Klingon"))
    End Sub

    <Test>
    Public Sub ViewPage_OpensTheBrowserTitledWithTheUrl()
        f.tbx_media_url.Text = "http://itunes.apple.com/us/app/astro-battle/id1001"
        ' The link args carry no link; they only satisfy the handler's signature. The browser
        ' window takes the media URL as its title.
        TestHost.Raise(f, "LinkLabel1_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.AreEqual({"http://itunes.apple.com/us/app/astro-battle/id1001"}, Application.OpenForms.OfType(Of frm_browser).Select(Function(b) b.Text).ToArray())
        f.tbx_image_url.Text = ""
        ' With the image URL empty, the second link opens no further browser.
        TestHost.Raise(f, "LinkLabel2_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.AreEqual(1, Application.OpenForms.OfType(Of frm_browser).Count())
    End Sub
End Class
