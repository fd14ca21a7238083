''' <summary>
''' Shows the license state and takes a serial number typed by the user. Each edit of the serial box
''' asks the shared obj_Registration whether the serial is valid; if it is and RegisterNow succeeds,
''' the form shows Full Version and refreshes from the stored registration. InitRegistrationUI is
''' the common refresh used on load, after registering and after clearing; its result tells Load
''' whether to lock the box. Clearing the license is reached only by double-clicking Label1 and
''' needs an OK in a confirmation box.
''' </summary>
Public Class frm_registration
    Private Sub tbx_sn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbx_sn.TextChanged

        Dim l_s_sn As String
        Dim l_obj_registration As clsRegistration

        l_s_sn = tbx_sn.Text()

        l_obj_registration = obj_Registration


        ' IsValid is checked first so RegisterNow only sees serials that pass validation; partial
        ' or invalid input leaves the status label as it was.
        If l_obj_registration.IsValid(l_s_sn) Then
            If l_obj_registration.RegisterNow(l_s_sn) Then
                lbl_status.Text = "Full Version"
                Call InitRegistrationUI()
            Else
                lbl_status.Text = "Trial Version"
            End If
        End If

        l_obj_registration = Nothing
        ' ValidateLIcentype runs after every edit, whether or not the serial was accepted.
        ValidateLIcentype()
    End Sub

    'populating old sn if exist
    Private Sub frm_registration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Called for both its UI refresh and its result; only when a registration already exists
        ' is the box made read-only.
        If (InitRegistrationUI = True) Then
            lbl_message.Text = "You have already registered " & GB_app_name
            lbl_message.Visible = True
            tbx_sn.ReadOnly = True
        End If
    End Sub

    Private Function InitRegistrationUI() As Boolean
        Dim l_obj_registration As clsRegistration

        'load the previous registered s/n
        l_obj_registration = obj_Registration

        If l_obj_registration.IsRegistered() Then
            tbx_sn.Text() = l_obj_registration.SerialNumber()
            lbl_status.Text() = "Full Version"
            Return (True)
        Else
            ' Setting Text to a different value raises TextChanged again, so the empty string also
            ' goes through IsValid.
            tbx_sn.Text() = ""
            tbx_sn.Enabled() = True
            lbl_status.Text = "Trial Version"
            Return (False)
        End If

    End Function

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    Private Sub ClearLicense()
        If (MsgBox("Clear License?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok) Then
            If obj_Registration.ClearLicense Then
                tbx_sn.Enabled = True
                Call InitRegistrationUI()
            End If
        End If
    End Sub

    Private Sub lbl_status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_status.Click

    End Sub


    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ClearLicense()
    End Sub
End Class
