''' <summary>
''' Offers an update: the caller fills the version, release date and fix list through initMessage,
''' which also moves the caret to the end of the fix list. The Yes button sets GB_change to True and
''' the other button sets it to False, then each closes the form, leaving the answer in GB_change.
''' </summary>
Public Class frm_udate_version_message

    Private Sub frm_udate_version_message_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Public Sub initMessage(ByVal version As String, ByVal release_date As String, ByVal fixing_item As String)
        lbl_message.Text = "Latest version (" + version + ") is available, Do you want to update now?"
        tbx_version.Text = version
        tbx_release_date.Text = release_date
        tbx_fixing_item.Text = fixing_item
        tbx_fixing_item.Select(tbx_fixing_item.Text.Length, 0)
    End Sub

    Private Sub btn_yes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_yes.Click
        GB_change = True
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GB_change = False
        Me.Close()
    End Sub

End Class
