''' <summary>
''' Shows a page in the form's WebBrowser control. Loading puts the URL in the title bar, hides
''' script error dialogs and blocks dropped files, then navigates plainly or, when b_use_agent is
''' set, in the same frame with the fixed User-Agent header given in the call; the Load and
''' DocumentCompleted handlers do nothing.
''' </summary>
Public Class frm_browser

    Private Sub frm_browser_Load(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Sub Loading(ByVal url As String,
                ByVal b_use_agent As Boolean)

        Me.Text = url
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser1.AllowWebBrowserDrop = False 'to disable dropping files on Webbrowser 
        If b_use_agent Then
            WebBrowser1.Navigate(url, "_self", Nothing, "User-Agent: iTunes/9.2.1 (Macintosh; Intel Mac OS X 10.5.8)")
        Else
            WebBrowser1.Navigate(url)
        End If

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object,
                                              ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub
End Class
