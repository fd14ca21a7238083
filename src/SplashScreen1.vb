''' <summary>
''' The splash shown while the search form loads: the application's title and version.
''' </summary>
Public NotInheritable Class SplashScreen1
    Inherits Form

    Public Sub New()
        ' The title label is added before the version label. Later-added docked controls are laid
        ' out first, so the Bottom label takes its 30 pixels and Fill gets the rest of the 400×200
        ' area.
        Dim lbl_title As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(Me.Font.FontFamily, 16.0!, FontStyle.Bold)}
        Dim lbl_version As New Label With {.Dock = DockStyle.Bottom, .Height = 30, .TextAlign = ContentAlignment.MiddleCenter}
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(400, 200)
        Me.Controls.Add(lbl_title)
        Me.Controls.Add(lbl_version)
        lbl_title.Text = My.Application.Info.Title
        lbl_version.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
    End Sub
End Class
