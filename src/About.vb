Imports System.Reflection

Public Class About

    ''' <summary>
    ''' Copies the serial number from the shared Util.obj_Registration object into the key box;
    ''' About_Load calls it after setting visibility, so the box is filled whether or not it is
    ''' shown.
    ''' </summary>
    Private Sub ShowLicenseKey()
        tbx_license_key.Text = Util.obj_Registration.SerialNumber
    End Sub


    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim ApplicationTitle As String
        ' An empty title falls back to the assembly name with its last extension stripped, so an
        ' assembly named Tool.Client would give the caption About Tool.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", ApplicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.lbl_product_name.Text = My.Application.Info.ProductName
        ' Version.ToString prints all four parts, for example Version 1.2.0.0.
        Me.lbl_version.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.lbl_copy_right.Text = My.Application.Info.Copyright

        ' Registration state decides the layout: a registered copy hides the key box, the order
        ' button and Label1 and shows a green message; otherwise they are shown beside a red
        ' message.
        If Util.obj_Registration.IsRegistered Then
            Me.tbx_license_key.Visible = False
            Me.Button2.Visible = False
            Me.Label1.Visible = False
            Me.lbl_license_message.Text = "Registered."
            Me.lbl_license_message.ForeColor = Color.Green
        Else
            Me.lbl_license_message.Text = "Not registered yet"
            Me.lbl_license_message.ForeColor = Color.Red
            Me.tbx_license_key.Visible = True
            Me.Button2.Visible = True
            Me.Label1.Visible = True
        End If

        Me.ShowLicenseKey()


    End Sub

    Private Sub lbl_company_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_company.LinkClicked
        System.Diagnostics.Process.Start("www.productsite.example")

    End Sub

    Private Sub btn_copy_to_clipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Copies the key box text, which ShowLicenseKey filled with the serial number.
        Clipboard.SetText(Me.tbx_license_key.Text)

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        System.Diagnostics.Process.Start("www.productsite.example")

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The mailto scheme lets the shell open the default mail client.
        System.Diagnostics.Process.Start("mailto:support@productsite.example")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Reached only when unregistered, since About_Load hides Button2 for registered copies.
        System.Diagnostics.Process.Start("http://www.productsite.example/order.htm")

    End Sub
End Class
