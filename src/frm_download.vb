' Downloads the resource at URL over HTTP to the local path in filename, reports progress on
' lbl_status, then closes the form. Timer1_Tick is the entry point. It switches the timer off,
' runs DownloadFileHTTP on the UI thread, stores the outcome in GB_change and closes the form.
' DownloadFileHTTP copies the response to disk in chunks and calls ShowStatus after each one, and
' ShowStatus's DoEvents keeps the form painting during the blocking download. URL and filename
' must be set before the timer ticks.
Imports System
Imports System.Net
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices


Public Class frm_download
    Private mvar_formtext As String
    Private mvar_LabelText As String

    ''' <summary>
    ''' Read when the download starts. Nothing, or an address whose request is not an
    ''' HttpWebRequest, makes DownloadFileHTTP throw inside its Try and return False.
    ''' </summary>
    Private mvar_url As String
    ''' <summary>
    ''' Opened with FileMode.Create, so an existing file at this path is replaced.
    ''' </summary>
    Private mvar_filename As String

    Public Property URL() As String
        Get
            URL = mvar_url
        End Get
        Set(ByVal value As String)
            mvar_url = value
        End Set
    End Property

    Public Property filename() As String
        Get
            filename = mvar_filename
        End Get
        Set(ByVal value As String)
            mvar_filename = value
        End Set
    End Property

    Public Property FormText() As String
        Get
            FormText = mvar_formtext
        End Get
        Set(ByVal value As String)
            mvar_formtext = value
        End Set
    End Property


    Public Property LabelText() As String
        Get
            LabelText = mvar_LabelText
        End Get
        Set(ByVal value As String)
            mvar_LabelText = value
        End Set
    End Property


    ''' <summary>
    ''' Runs on the UI thread. A request or file error is logged and gives False, which
    ''' Timer1_Tick reports as a failed download.
    ''' </summary>
    Private Function DownloadFileHTTP() As Boolean

        Dim DownloadedBytes As Double = 0.0
        Dim ExpectedBytes As Double = 0.0

        Try
            Dim myRequest As HttpWebRequest
            myRequest = DirectCast(WebRequest.Create(mvar_url), HttpWebRequest)

            Using response As HttpWebResponse = DirectCast(myRequest.GetResponse(), HttpWebResponse)
                ' ContentLength is taken as the expected total and is the divisor for the percent
                ' shown; without one (-1) no percent is shown.
                ExpectedBytes = response.ContentLength
                Using responseStream As Stream = response.GetResponseStream()
                    Using fs As New FileStream(mvar_filename, FileMode.Create)
                        ' An upper bound of 1024 gives 1025 elements, and each Read asks for up to
                        ' buffer.Length bytes.
                        Dim buffer(1024) As Byte
                        Dim bytesRead As Int32 = 0

                        ' Read may return fewer bytes than asked, and only a return of 0 ends the
                        ' loop; that last pass writes nothing and shows the total again. With
                        ' ContentLength 2050 and two reads of 1025 bytes, the label reads "2050
                        ' bytes (100.00%)".
                        Do
                            bytesRead = responseStream.Read(buffer, 0, buffer.Length)
                            DownloadedBytes += bytesRead
                            fs.Write(buffer, 0, bytesRead)
                            ShowStatus(DownloadedBytes & " bytes ", If(ExpectedBytes > 0, DownloadedBytes / ExpectedBytes, -1))
                        Loop While bytesRead <> 0
                        responseStream.Close()
                        fs.Flush()
                        fs.Close()
                    End Using
                    responseStream.Close()
                End Using
                response.Close()

            End Using
        Catch ex As Exception
            ' No status is set on this path, so the label keeps the last progress shown.
            ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod.Name & vbCrLf & ex.Message)
            Return False
        End Try

        ShowStatus("Ready", -1)

        Return True

    End Function
    Private Sub frm_download_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub pg_status_Click(sender As Object, e As EventArgs) Handles pg_status.Click

    End Sub
    ''' <summary>
    ''' percent_progress is a fraction that "0.00%" multiplies by 100, so 512000 of 1024000 bytes
    ''' gives 0.5, shown as 50.00%; a negative one shows no percent. DoEvents lets the label
    ''' repaint during the blocking download.
    ''' </summary>
    Public Sub ShowStatus(StatusText As String, Optional percent_progress As Double = -1)

        Try
            lbl_status.Text = StatusText + If(percent_progress < 0, "", "(" + Format(percent_progress, "0.00%") + ")")
            lbl_status.Refresh()
            doEvents()

        Catch ex As Exception

        End Try

        doEvents()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Switched off first because ShowStatus pumps messages with DoEvents, and a still-enabled
        ' timer could raise Tick again and start a second download inside the first.
        Timer1.Enabled = False
        ' GB_change records whether the download succeeded, and the form closes in both cases.
        If DownloadFileHTTP() Then
            GB_change = True

            Me.Close()
        Else
            GB_change = False
            Me.Close()
        End If

    End Sub

    Private Sub lbl_status_Click(sender As Object, e As EventArgs) Handles lbl_status.Click

    End Sub
End Class
