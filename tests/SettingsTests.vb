''' <summary>
''' The settings and licence dialogs of the main window, and the rules of clsReviewConfig,
''' clsStoreFront and clsRegistration behind them.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SettingsTests
    Private f As frm_search_store

    <SetUp>
    Public Sub ShowForm()
        ' Settings are cleared both before and after each test, so stored choices never carry over
        ' into another fixture.
        obj_config.ResetSetting()
        f = TestHost.ShowMainForm()
    End Sub

    <TearDown>
    Public Sub CloseForm()
        f.Close()
        obj_config.ResetSetting()
    End Sub

    <Test>
    Public Sub StoreCountry_PickedCountryChangesLabelFlagSettingAndSearches()
        Dim shown As String = ""
        Using watcher As New DialogWatcher(Function(d)
                                               Dim dialog As frm_country = CType(d, frm_country)
                                               ' shown joins the dialog title, the number of list
                                               ' groups (3) and the preselected country, which is
                                               ' United States under default settings.
                                               shown = dialog.Text & dialog.lst_country.Groups.Count & dialog.lst_country.SelectedItems(0).Text
                                               ' The selection is cleared first so that Japan is
                                               ' the only selected item when Select is pressed.
                                               dialog.lst_country.SelectedItems.Clear()
                                               dialog.lst_country.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Japan").Selected = True
                                               dialog.btn_select.PerformClick()
                                               Return True
                                           End Function)
            TestHost.Raise(f, "ts_storefront_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        End Using
        Assert.AreEqual("Country of Store:3United States", shown)
        Assert.AreEqual("Japan", f.ts_storefront.Text)
        ' The pick is written to the Config section under StoreFrontCountry, and the flag picture
        ' is set.
        Assert.AreEqual("Japan", TestHost.StoredSetting("StoreFrontCountry"))
        Assert.IsNotNull(f.pict_flag.Image)

        f.chk_display_icon.Checked = False
        f.tbx_keyword.Text = "task"
        TestHost.Raise(f, "btn_search_Click")
        ' The next search uses the new store country, so the media URL path carries jp.
        Assert.AreEqual("http://itunes.apple.com/jp/app/task-pad/id1004", f.grid_search.Rows(0).Cells(Util.GetCol(f.grid_search, "Media URL")).Value)

        Using watcher As New DialogWatcher(Function(d)
                                               ' Cancelling the country dialog must leave the label
                                               ' unchanged.
                                               CType(d, frm_country).btn_cancel.PerformClick()
                                               Return True
                                           End Function)
            TestHost.Raise(f, "ts_storefront_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        End Using
        Assert.AreEqual("Japan", f.ts_storefront.Text)
    End Sub

    <Test>
    Public Sub CountriesOfComment_CheckAndSave_ShowsTheCodes()
        ' counts records the dialog state after each step, and is compared in order below.
        Dim counts As New List(Of String)
        Using watcher As New DialogWatcher(Function(d)
                                               Dim dialog As frm_country_multichek = CType(d, frm_country_multichek)
                                               Dim list As ListView = dialog.lst_country
                                               ' The items checked on opening come from the stored
                                               ' Country_of_Review, where USA maps to United
                                               ' States.
                                               counts.Add(String.Join(",", list.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.Text)))
                                               dialog.btn_country_check_all.PerformClick()
                                               counts.Add(dialog.lbl_count.Text)
                                               dialog.btn_country_uncheck_all.PerformClick()
                                               counts.Add(dialog.lbl_count.Text)
                                               ' Saving with nothing checked shows a message and
                                               ' keeps the dialog open, so Visible is recorded as
                                               ' True.
                                               dialog.btn_save.PerformClick()
                                               counts.Add(CStr(dialog.Visible))
                                               list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Japan").Checked = True
                                               ' The label uses the singular for one ("1 country
                                               ' checked.") and the program's plural "countrys" for
                                               ' any other count.
                                               counts.Add(dialog.lbl_count.Text)
                                               For Each name As String In {"United States", "France"}
                                                   list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Checked = True
                                               Next
                                               counts.Add(dialog.lbl_count.Text)
                                               dialog.btn_save.PerformClick()
                                               Return True
                                           End Function)
            TestHost.Raise(f, "lnk_country_of_review_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
            ' Exactly one message is expected: the one from the save with nothing checked.
            Assert.AreEqual({"Please check at least one country of review."}, watcher.Messages.ToArray())
        End Using
        ' Check all gives 35. After Japan, United States and France are checked the count is 3.
        Assert.AreEqual({"United States", "35 countrys checked.", "0 countrys checked.", "True", "1 country checked.", "3 countrys checked."}, counts.ToArray())
        ' Countries are stored as three-letter codes joined by commas, both in the text box and in
        ' the settings.
        Assert.AreEqual("USA,FRA,JPN", f.tbx_country_of_review.Text)
        Assert.AreEqual("USA,FRA,JPN", TestHost.StoredSetting("Country_of_Review"))
    End Sub

    <Test>
    Public Sub SortAndNumber_ChoiceIsStoredAndKeptAfterARestart()
        f.cmb_sort_by.Text = "Most Critical"
        ' Choosing Most Critical limits the review-number choices to Last 10 only.
        Assert.AreEqual({"Last 10"}, f.cmb_number_of_review.Items.Cast(Of String).ToArray())
        ' The form is closed and reopened so that the choice must come back from the stored
        ' settings rather than from the open form.
        f.Close()
        f = TestHost.ShowMainForm()
        Assert.AreEqual("Most Critical", f.cmb_sort_by.Text)
        ' Sort_By_Int maps Most Critical to 3.
        Assert.AreEqual(3, obj_config.Sort_By_Int)
        Assert.AreEqual("Last 10", TestHost.StoredSetting("Number_of_Review"))
    End Sub

    <Test>
    Public Sub Reset_DeletesTheSettings_DefaultsComeBackOnTheNextRead()
        ' A non-default value is set first so the reset has something to delete.
        obj_config.country_of_review = "JPN"
        Using watcher As New DialogWatcher
            TestHost.Raise(f, "Label1_DoubleClick")
            Assert.AreEqual({"resetting done."}, watcher.Messages.ToArray())
        End Using
        ' Straight after the reset nothing is stored. These checks must run before any property
        ' read, since a read writes the default back.
        Assert.AreEqual("", TestHost.StoredSetting("Country_of_Review"))
        Assert.AreEqual("", TestHost.StoredSetting("Sort_By"))
        Assert.AreEqual("USA", obj_config.country_of_review)
        ' Reading country_of_review on the line above has stored its default again.
        Assert.AreEqual("USA", TestHost.StoredSetting("Country_of_Review"))
        Assert.AreEqual("Most Recent", obj_config.Sort_By)
        Assert.AreEqual("United States", obj_config.StoreFrontCountry)
    End Sub

    <Test>
    Public Sub Registration_WrongKeyLeavesTheTrialVersion()
        Dim status As String = ""
        Using watcher As New DialogWatcher(Function(d)
                                               Dim dialog As frm_registration = CType(d, frm_registration)
                                               ' Typing a key that does not register leaves the
                                               ' status at Trial Version; the dialog is then
                                               ' closed.
                                               dialog.tbx_sn.Text = "ABCD-1234"
                                               status = dialog.lbl_status.Text
                                               dialog.btn_close.PerformClick()
                                               Return True
                                           End Function)
            TestHost.Raise(f, "RegistrationToolStripMenuItem_Click")
        End Using
        Assert.AreEqual("Trial Version", status)
        ' The serial key is kept in the Data section, not Config, and nothing is written there for
        ' a wrong key.
        Assert.AreEqual("", GetSetting(GB_app_name, "Data", "SerialKey", ""))
        ' The title keeps the free-version suffix.
        StringAssert.EndsWith("[Free Version: able to view last 40 comments at a time]", f.Text)
    End Sub

    <Test>
    Public Sub About_ShowsProductVersionAndUnregisteredState()
        Dim shown As String = ""
        Using watcher As New DialogWatcher(Function(d)
                                               Dim dialog As About = CType(d, About)
                                               ' The fields are joined with "|", so one comparison
                                               ' covers the title, product name, version, licence
                                               ' message, its colour and whether the key box is
                                               ' visible.
                                               shown = String.Join("|", dialog.Text, dialog.lbl_product_name.Text, dialog.lbl_version.Text, dialog.lbl_license_message.Text, dialog.lbl_license_message.ForeColor.Name, dialog.tbx_license_key.Visible)
                                               dialog.btn_close.PerformClick()
                                               Return True
                                           End Function)
            TestHost.Raise(f, "AboutToolStripMenuItem_Click")
        End Using
        Assert.AreEqual("About iTuneCommentReader|iTuneCommentReader|Version 1.0.0.0|Not registered yet|Red|True", shown)
    End Sub

    <Test>
    Public Sub Exit_ClosesTheMainWindow()
        TestHost.Raise(f, "ExitToolStripMenuItem_Click")
        ' Exit may either dispose the form or only hide it; both are accepted.
        Assert.IsTrue(f.IsDisposed OrElse Not f.Visible)
    End Sub

End Class

''' <summary>
''' The rules of clsReviewConfig, clsStoreFront and clsRegistration behind those dialogs.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SettingsRulesTests
    <SetUp>
    Public Sub ClearSettings()
        ' Settings are reset so that the first read in each test finds nothing stored.
        obj_config.ResetSetting()
    End Sub

    <Test>
    Public Sub Config_DefaultsAreWrittenOnFirstRead()
        Assert.AreEqual("", TestHost.StoredSetting("Number_of_Review"))
        ' Reading number_of_review returns the default and also stores it, which the next
        ' assertion checks.
        Assert.AreEqual("Last 10", obj_config.number_of_review)
        Assert.AreEqual("Last 10", TestHost.StoredSetting("Number_of_Review"))
        Assert.AreEqual("", TestHost.StoredSetting("Country_of_Review"))
        Assert.AreEqual("USA", obj_config.country_of_review)
    End Sub

    <Test>
    Public Sub Config_SavedCountriesAreCheckedAgain()
        Dim list As New ListView With {.CheckBoxes = True}
        ' Country2ListView fills the list with every country, so the names can be looked up by
        ' text.
        obj_StoreFront.Country2ListView(list)
        For Each name As String In {"Korea", "Germany"}
            list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Checked = True
        Next
        ' SaveCountryOfReview returns True when at least one country is checked. Korea is checked
        ' first, yet the stored codes start with DEU, so the order of checking does not decide the
        ' saved order.
        Assert.IsTrue(obj_config.SaveCountryOfReview(list))
        Assert.AreEqual("DEU,KOR", obj_config.country_of_review)

        Dim restored As New ListView With {.CheckBoxes = True}
        obj_StoreFront.Country2ListView(restored)
        ' RestoreCountrySelection checks again the items whose codes are stored, giving Germany
        ' and Korea.
        obj_config.RestoreCountrySelection(restored)
        Assert.AreEqual({"Germany", "Korea"}, restored.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
    End Sub

    <Test>
    Public Sub StoreFront_UnknownCountryFallsBackToTheFirstRow()
        ' GetCode looks a country up by name and returns its storefront string.
        ' GetCodeByCountryCode looks it up by three-letter code.
        Assert.AreEqual("143462-1,5", obj_StoreFront.GetCode("Japan").store_front)
        Assert.AreEqual("Japan", obj_StoreFront.GetCodeByCountryCode("JPN").country_name)
        ' An unknown name or code falls back to the United States entry.
        Assert.AreEqual("United States", obj_StoreFront.GetCode("Atlantis").country_name)
        Assert.AreEqual("United States", obj_StoreFront.GetCodeByCountryCode("XXX").country_name)
    End Sub

    <Test>
    Public Sub Registration_RefusesEmptyAndWrongKeys_AndClearsNothingStored()
        Dim registration As New clsRegistration
        Assert.IsFalse(registration.IsValid(""))
        Assert.IsFalse(registration.IsValid("not a key"))
        Assert.IsFalse(registration.IsValid(Convert.ToBase64String(New Byte(15) {})))
        registration.SerialNumber = ""
        ' RegisterNow without an argument uses the SerialNumber property; an empty or wrong key
        ' returns False.
        Assert.IsFalse(registration.RegisterNow())
        registration.SerialNumber = "not a key"
        Assert.IsFalse(registration.RegisterNow())
        Assert.IsFalse(registration.RegisterNow("not a key"))
        Assert.IsFalse(registration.IsRegistered())
        ' With nothing registered, ClearLicense has nothing to clear and returns False.
        Assert.IsFalse(registration.ClearLicense())
    End Sub
End Class
