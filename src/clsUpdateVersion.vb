Imports System.IO
Imports System.Net
Imports System.Xml

''' <summary>
''' Update version of app from remote server
''' </summary>
''' <remarks></remarks>
Public Class clsUpdateVersion

    ''' <summary>
    ''' Downloads the XML at version_url and fills the ByRef outputs from the children of each
    ''' /Table/Row, matched by element name; later rows overwrite earlier values, and an output
    ''' whose element is absent is left as the caller passed it. Any exception is logged and gives
    ''' False.
    ''' </summary>
    Function ReadXMLVersion(ByVal version_url As String,
                            ByRef release_date As String,
                            ByRef version As String,
                            ByRef fixing As String) As Boolean

        ' Slots 0–9 hold fixing1 to fixing10, so the notes come out in number order whatever their
        ' order in the XML.
        Dim fixing_tab(9) As String
        Try
            Dim xmldoc As XmlDocument
            xmldoc = New XmlDocument()
            ' With no resolver, the document loads without fetching external DTDs or entities.
            xmldoc.XmlResolver = Nothing

            Dim wc = New WebClient()
            Dim data = wc.DownloadData(version_url)
            xmldoc.Load(New IO.MemoryStream(data))

            Dim nodes As XmlNodeList = xmldoc.SelectNodes("/Table/Row")
            For Each node As XmlNode In nodes
                For i = 0 To node.ChildNodes.Count - 1
                    Select Case node.ChildNodes(i).Name
                        Case "release_date"
                            release_date = node.ChildNodes(i).InnerText
                        Case "version"
                            version = node.ChildNodes(i).InnerText
                        Case "fixing1"
                            fixing_tab(0) = node.ChildNodes(i).InnerText
                        Case "fixing2"
                            fixing_tab(1) = node.ChildNodes(i).InnerText
                        Case "fixing3"
                            fixing_tab(2) = node.ChildNodes(i).InnerText
                        Case "fixing4"
                            fixing_tab(3) = node.ChildNodes(i).InnerText
                        Case "fixing5"
                            fixing_tab(4) = node.ChildNodes(i).InnerText
                        Case "fixing6"
                            fixing_tab(5) = node.ChildNodes(i).InnerText
                        Case "fixing7"
                            fixing_tab(6) = node.ChildNodes(i).InnerText
                        Case "fixing8"
                            fixing_tab(7) = node.ChildNodes(i).InnerText
                        Case "fixing9"
                            fixing_tab(8) = node.ChildNodes(i).InnerText
                        Case "fixing10"
                            fixing_tab(9) = node.ChildNodes(i).InnerText

                    End Select
                Next
            Next

            ' Non-blank notes are appended to fixing with CRLF between them; fixing1 "A", fixing2
            ' "  " and fixing3 "B" give "A", CRLF, "B".
            For i = 0 To fixing_tab.Length - 1
                If Trim(fixing_tab(i)) <> "" Then  ' can not blank line
                    If fixing = "" Then
                        fixing = fixing_tab(i)
                    Else
                        fixing = fixing & vbCrLf & fixing_tab(i)
                    End If
                End If

            Next

        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod.Name & vbCrLf & ex.Message)
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Returns False when offline, when reading fails, when the user declines at either dialog, or
    ''' on an exception; otherwise it returns True. b_show_message only governs the offline and
    ''' up-to-date message boxes.
    ''' </summary>
    Public Function CheckForUpdate(Optional ByVal b_show_message As Boolean = True) As Boolean

        Dim url_line As String

        Dim my_fixing, my_version_num, my_version_release_date As String
        Try

            If Not My.Computer.Network.IsAvailable Then
                If b_show_message = True Then
                    MsgBox("Internet is not available, Please try again later.")
                End If
                Return False
            End If

            my_fixing = ""
            my_version_num = ""
            my_version_release_date = ""

            url_line = "http://www.updates.example/download/" & General.GB_app_name & "/Newversion.xml"

            ' A version string that System.Version cannot parse makes the comparison below throw,
            ' and the Catch turns that into a logged False.
            If ReadXMLVersion(url_line, my_version_release_date, my_version_num, my_fixing) = False Then
                Return False
            End If

            ' Compared part by part as numbers, so 1.0.10.0 is newer than 1.0.9.0.
            If New Version(my_version_num) > New Version(General.GB_version_only) Then

                Dim frm_message As New frm_udate_version_message
                frm_message.initMessage(my_version_num, my_version_release_date, my_fixing)
                frm_message.ShowDialog()

                ' Util.GB_change, as it stands after the dialog closes, decides whether the update
                ' goes on; False stops before anything is downloaded.
                If Util.GB_change = False Then
                    Return False
                End If

                Dim update_url As String
                Dim frm_download_setup As frm_download
                Dim setup_file As String

                ' new version
                update_url = "http://www.updates.example/download/" &
                    General.GB_app_name & "/" &
                    General.GB_app_name & "Setup.exe"


                frm_download_setup = New frm_download
                ' The file path is fixed in the temp folder, and any earlier file there is deleted
                ' first, so the file that is run comes only from this download.
                setup_file = IO.Path.GetTempPath() & "iTuneCommentReaderSetup.exe"
                If File.Exists(setup_file) = True Then
                    File.Delete(setup_file)
                End If

                With frm_download_setup
                    .filename = setup_file
                    .URL = update_url
                    .ShowDialog()
                End With

                ' The flag is checked again after the download form closes; False abandons the
                ' update before anything is run.
                If Util.GB_change = False Then
                    Return False
                End If

                ' Starts the installer as a separate process, then asks the application to exit;
                ' the method still reaches the Return True below.
                Shell(setup_file, AppWinStyle.NormalFocus)
                Application.Exit()


            Else

                ' Reached when the remote version is not greater than the local one, equal
                ' versions included.
                If b_show_message = True Then
                    MsgBox("You have the most up to date version(" & my_version_num & ") of iTuneCommentReader", MsgBoxStyle.Information, "No Update Available")
                End If
            End If
        Catch ex As Exception
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod.Name & vbCrLf & ex.Message)
            Return False
        End Try

        Return True

    End Function

End Class
