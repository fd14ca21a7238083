<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_download
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pg_status = New System.Windows.Forms.ProgressBar()
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'pg_status
        '
        Me.pg_status.Location = New System.Drawing.Point(40, 152)
        Me.pg_status.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pg_status.Name = "pg_status"
        Me.pg_status.Size = New System.Drawing.Size(415, 38)
        Me.pg_status.TabIndex = 0
        '
        'lbl_status
        '
        Me.lbl_status.Location = New System.Drawing.Point(13, 9)
        Me.lbl_status.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(331, 32)
        Me.lbl_status.TabIndex = 1
        Me.lbl_status.Text = "Connecting.."
        Me.lbl_status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'frm_download
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 53)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.pg_status)
        Me.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frm_download"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Downloading.."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pg_status As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
