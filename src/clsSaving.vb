' Writes the contents of a DataGridView to a file the user picks. Save shows a SaveFileDialog,
' then passes the grid to DBGridView2File for delimited text or to DBGridView2XML for XML. The
' text writer quotes every header and every non-empty cell and appends in UTF-16, so Save deletes
' any existing file first. The XML writer builds one Rowdata element per grid row, with child
' elements named after the columns. Errors from either writer end in Save's Catch, so the caller
' gets "" whenever the file may be incomplete.
Option Explicit On
Option Strict On
Option Infer On

Imports System.Text
Imports System.Xml

Public Class clsSaving
    ''' <summary>
    ''' Returns the chosen file name, or "" if the dialog is cancelled, the format has no writer or
    ''' an exception reaches this method. "," and "xml" pick their filters; ";", "|" and vbTab
    ''' write text.
    ''' </summary>
    Public Function Save(mygrid As DataGridView, delimited As String) As String
        Save = ""
        Dim mysaveFileDialog As New SaveFileDialog
        If delimited = "," Then
            mysaveFileDialog.Filter = "CSV files (*.csv)|*.csv"
        ElseIf delimited = "xml" Then
            mysaveFileDialog.Filter = "XML files (*.xml)|*.xml"
        ElseIf delimited = "xls" Then
            mysaveFileDialog.Filter = "Excel files (*.xls)|*.xls"
        Else
            mysaveFileDialog.Filter = "Text files (*.txt)|*.txt"
        End If
        Try


            mysaveFileDialog.FilterIndex = 2
            mysaveFileDialog.RestoreDirectory = True

            If mysaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim sFileName As String = mysaveFileDialog.FileName

                ' Set before writing, so the name becomes the result when a writer returns
                ' normally. A cancelled dialog leaves the "" set at the top.
                Save = sFileName

                Select Case delimited
                    Case ",", ";", "|", vbTab
                        ' The StreamWriter opens in append mode, so without this delete the new
                        ' rows would be added after the old file's content.
                        If System.IO.File.Exists(sFileName) = True Then
                            System.IO.File.Delete(sFileName)
                        End If
                        DBGridView2File(mygrid, sFileName, delimited)
                    Case "xml"
                        DBGridView2XML(mygrid, sFileName)
                    Case Else
                        ' No writer exists for other formats, such as "xls": the file is left
                        ' as it is and nothing counts as saved.
                        Return ""
                End Select
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub DBGridView2File(mygrid As DataGridView, filename As String, delimiter As String)
        ' Append mode with Encoding.Unicode writes UTF-16 little-endian, with a byte-order mark
        ' when the file is new.
        Dim myWriter As New System.IO.StreamWriter(filename, True, System.Text.Encoding.Unicode)
        For myCpt = 0 To mygrid.Rows.Count - 1
            ' A fresh array is made for each row, sized to the column count. With zero rows the
            ' loop never runs and no header is written, which leaves an empty file.
            Dim myCol(mygrid.Columns.Count - 1) As String
            ' The header line uses HeaderText and is written once, just before the first data row.
            If myCpt.Equals(0) Then
                For myGridCpt = 0 To mygrid.Columns.Count - 1
                    myCol(myGridCpt) = """" & mygrid.Columns(myGridCpt).HeaderText & """"
                Next
                myWriter.WriteLine(String.Join(delimiter, myCol))
            End If
            For myGridCpt = 0 To mygrid.Columns.Count - 1
                ' The grid's blank new-entry row is skipped both when filling the array and when
                ' writing.
                If mygrid.Rows(myCpt).IsNewRow = False Then
                    ' An empty cell is written as nothing between delimiters, without quotes.
                    If mygrid.Item(myGridCpt, myCpt).Value Is Nothing Then
                        myCol(myGridCpt) = ""
                    Else
                        ' Embedded quotes are doubled: the value He said "hi" is written as "He
                        ' said ""hi""". A delimiter inside a value is not escaped but sits within
                        ' the quotes.
                        myCol(myGridCpt) = """" & Replace(mygrid.Item(myGridCpt, myCpt).Value.ToString(), """", """""") & """"
                    End If

                End If
            Next
            If mygrid.Rows(myCpt).IsNewRow = False Then
                myWriter.WriteLine(String.Join(delimiter, myCol))
            End If

        Next
        myWriter.Close()
    End Sub

    Private Sub DBGridView2XML(mygrid As DataGridView, filename As String)
        Dim myXML As XmlTextWriter = Nothing
        Dim myCaption As String

        Try
            myXML = New XmlTextWriter(filename, System.Text.Encoding.UTF8)
            ' Passing True writes standalone="yes" in the XML declaration.
            myXML.WriteStartDocument(True)
            myXML.Formatting = Formatting.Indented
            myXML.Indentation = 2

            myXML.WriteStartElement("Main")
            Dim myval As String
            For myCpt = 0 To mygrid.Rows.Count - 1
                myXML.WriteStartElement("Rowdata")
                For myGridCpt = 0 To mygrid.Columns.Count - 1
                    ' Uses the column Name, not the HeaderText the text writer uses.
                    myCaption = mygrid.Columns(myGridCpt).Name
                    ' Columns named img are left out of every row.
                    If myCaption = "img" Then
                        Continue For
                    End If

                    If myCaption = "Media/AppID" Then
                        myCaption = "ID"
                    End If
                    ' Captions become element names: "HD Price" gives HDPrice and "Image URL Hi"
                    ' gives ImageURLHi. Other characters such as "/" pass through unchanged, which
                    ' is why "Media/AppID" is renamed first.
                    myCaption = Replace(myCaption, " ", "")
                    myCaption = Replace(myCaption, "(", "_")
                    myCaption = Replace(myCaption, ")", "_")
                    ' A cell with no value produces no element, so rows can have different
                    ' children.
                    If Not mygrid.Item(myGridCpt, myCpt).Value Is Nothing Then
                        myval = ""
                        ' The test runs on the cleaned caption in lower case, so ImageURLHi and
                        ' MediaURL both match. Their values are percent-encoded, so a space
                        ' becomes %20.
                        If InStr(LCase(myCaption), "url") > 0 Then
                            myval = Uri.EscapeDataString(CStr(mygrid.Item(myGridCpt, myCpt).Value))
                        Else
                            myval = CStr(mygrid.Item(myGridCpt, myCpt).Value)
                        End If
                        CreateXMLItem(myCaption, myval, myXML)
                    End If

                Next
                myXML.WriteEndElement()

            Next
            myXML.WriteEndElement()
            myXML.WriteEndDocument()
            myXML.Close()


        Catch ex As Exception
            ' The writer is closed so the file is not left locked, and the error is rethrown, so
            ' Save returns "" for the unfinished file.
            ErrorLog("Error in :" & Reflection.MethodBase.GetCurrentMethod.Name & vbNewLine & ex.Message)
            If myXML IsNot Nothing Then myXML.Close()
            Throw
        End Try
    End Sub

End Class
