Imports System.IO

''' <summary>
''' Checking for updates against the stand-in update server.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class UpdateTests
    <Test>
    Public Sub Update_NewerVersion_ShowsItsFixes_NoStopsThere()
        Dim shown As String = ""
        ' The real version is kept so it can be restored before the asserts. A failing assert then
        ' cannot leave the lowered version set for later tests.
        Dim version As String = General.GB_version_only
        ' 1.0.10.0 is offered: newer as numbers, though older as text.
        General.GB_version_only = "1.0.9.0"
        Using watcher As New DialogWatcher(Function(d)
                                               Dim message As frm_udate_version_message = CType(d, frm_udate_version_message)
                                               ' The update window shows the offered version, its
                                               ' release date and its list of fixes.
                                               shown = String.Join("|", message.tbx_version.Text, message.tbx_release_date.Text, message.tbx_fixing_item.Text)
                                               ' Button1 declines the update. CheckForUpdate then
                                               ' returns False and no download window opens, so the
                                               ' watcher has seen only this one.
                                               message.Button1.PerformClick()
                                               Return True
                                           End Function)
            Dim result As Boolean = obj_updateversion.CheckForUpdate(True)
            General.GB_version_only = version
            Assert.IsFalse(result)
            Assert.AreEqual(1, watcher.Seen.Count, "no download after No")
        End Using
        ' The fixes arrive as separate lines joined with CRLF.
        Assert.AreEqual("1.0.10.0|2026-12-01|Reads the comments of more countries." & vbCrLf & "Saving to XML keeps the item's URLs.", shown)
    End Sub

    <Test>
    Public Sub Update_Yes_DownloadsAndStartsTheSetup()
        ' The setup logs where it was run from into the user profile. The old log is deleted first
        ' so WaitForFile cannot read one left by an earlier run.
        Dim setup_log As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "StubSetup.log")
        Dim setup_file As String = Path.GetTempPath() & "iTuneCommentReaderSetup.exe"
        File.Delete(setup_log)
        Using watcher As New DialogWatcher(Function(d)
                                               ' Only the update window is answered. Any other
                                               ' window, such as the download, is simply marked as
                                               ' seen.
                                               If TypeOf d Is frm_udate_version_message Then CType(d, frm_udate_version_message).btn_yes.PerformClick()
                                               Return True
                                           End Function)
            ' After Yes, CheckForUpdate returns True once the downloaded setup from the temp
            ' folder has been started.
            Assert.IsTrue(obj_updateversion.CheckForUpdate(True))
        End Using
        StringAssert.Contains("setup ran from " & setup_file, TestHost.WaitForFile(setup_log))
    End Sub

    <Test>
    Public Sub Update_SameVersion_SaysUpToDate()
        Dim version As String = General.GB_version_only
        ' When the offered version equals the current one, only the up-to-date message appears.
        ' Finally restores the real version even if an assert fails.
        General.GB_version_only = "1.0.10.0"
        Try
            Using watcher As New DialogWatcher
                Assert.IsTrue(obj_updateversion.CheckForUpdate(True))
                Assert.AreEqual({"You have the most up to date version(1.0.10.0) of iTuneCommentReader"}, watcher.Messages.ToArray())
            End Using
        Finally
            General.GB_version_only = version
        End Try
    End Sub

    <Test>
    Public Sub Update_FailedDownload_ReturnsFalseAndLogs()
        Dim release_date As String = "", version As String = "", fixing As String = ""
        ' A missing version file makes ReadXMLVersion return False and append an error to
        ' ErrorLog.txt in the application folder.
        Assert.IsFalse(obj_updateversion.ReadXMLVersion("http://www.updates.example/download/none/Missing.xml", release_date, version, fixing))
        StringAssert.Contains("Error in :ReadXMLVersion", File.ReadAllText(Util.App_Path() & "ErrorLog.txt"))

        ' GB_change is set to True first, so the test can see the failed download reset it to
        ' False.
        GB_change = True
        Dim download As New frm_download With {.URL = "http://www.updates.example/download/none/Missing.exe", .filename = Path.GetTempPath() & "Missing.exe"}
        ' No watcher is used here: ShowDialog blocks until the download window closes itself after
        ' the failure.
        download.ShowDialog()
        Assert.IsFalse(GB_change, "a failed setup download is not taken as done")
        StringAssert.Contains("Error in :DownloadFileHTTP", File.ReadAllText(Util.App_Path() & "ErrorLog.txt"))
    End Sub
End Class
