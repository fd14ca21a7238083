''' <summary>
''' Stores the user's chosen delimiter or file format in the shared GB_value and the open-after-save
''' choice in GB_open_after_save, then sets GB_change so the caller knows whether to apply them.
''' </summary>
Public Class frm_saving
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' If no option is checked, GB_value keeps its earlier value.
        If radio_comma.Checked Then
            GB_value = ","
        ElseIf radio_pipe.Checked Then
            GB_value = "|"
        ElseIf radio_semicolon.Checked Then
            GB_value = ";"
        ElseIf radio_tab.Checked Then
            GB_value = vbTab
        ElseIf radio_xls.Checked Then
            GB_value = "xls"
        ElseIf radio_xml.Checked Then
            GB_value = "xml"
        End If
        GB_open_after_save = chk_open_after_save.Checked
        GB_change = True
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Cancelling only clears GB_change; GB_value is left as it was.
        GB_change = False
        Me.Close()
    End Sub
End Class
