<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_convert_escape_string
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
        Me.tbx_from = New System.Windows.Forms.TextBox()
        Me.tbx_to = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbx_url = New System.Windows.Forms.TextBox()
        Me.btn_go = New System.Windows.Forms.Button()
        Me.tbx_html = New System.Windows.Forms.TextBox()
        Me.tbx_data = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tbx_media = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tbx_from
        '
        Me.tbx_from.Location = New System.Drawing.Point(138, 23)
        Me.tbx_from.Name = "tbx_from"
        Me.tbx_from.Size = New System.Drawing.Size(430, 20)
        Me.tbx_from.TabIndex = 0
        '
        'tbx_to
        '
        Me.tbx_to.Location = New System.Drawing.Point(138, 49)
        Me.tbx_to.Name = "tbx_to"
        Me.tbx_to.Size = New System.Drawing.Size(430, 20)
        Me.tbx_to.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "From URL:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "To URL Escaped string:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "URL:"
        '
        'tbx_url
        '
        Me.tbx_url.Location = New System.Drawing.Point(138, 75)
        Me.tbx_url.Name = "tbx_url"
        Me.tbx_url.Size = New System.Drawing.Size(523, 20)
        Me.tbx_url.TabIndex = 4
        '
        'btn_go
        '
        Me.btn_go.Location = New System.Drawing.Point(672, 76)
        Me.btn_go.Name = "btn_go"
        Me.btn_go.Size = New System.Drawing.Size(57, 19)
        Me.btn_go.TabIndex = 6
        Me.btn_go.Text = "Go"
        Me.btn_go.UseVisualStyleBackColor = True
        '
        'tbx_html
        '
        Me.tbx_html.Location = New System.Drawing.Point(15, 101)
        Me.tbx_html.Multiline = True
        Me.tbx_html.Name = "tbx_html"
        Me.tbx_html.Size = New System.Drawing.Size(714, 95)
        Me.tbx_html.TabIndex = 7
        '
        'tbx_data
        '
        Me.tbx_data.Location = New System.Drawing.Point(12, 234)
        Me.tbx_data.Multiline = True
        Me.tbx_data.Name = "tbx_data"
        Me.tbx_data.Size = New System.Drawing.Size(1188, 330)
        Me.tbx_data.TabIndex = 8
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 202)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 19)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Go"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tbx_media
        '
        Me.tbx_media.Location = New System.Drawing.Point(819, 71)
        Me.tbx_media.Name = "tbx_media"
        Me.tbx_media.Size = New System.Drawing.Size(71, 20)
        Me.tbx_media.TabIndex = 10
        Me.tbx_media.Text = "Movie"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(755, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Media:"
        '
        'frm_convert_escape_string
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1212, 598)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbx_media)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tbx_data)
        Me.Controls.Add(Me.tbx_html)
        Me.Controls.Add(Me.btn_go)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbx_url)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbx_to)
        Me.Controls.Add(Me.tbx_from)
        Me.Name = "frm_convert_escape_string"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_convert_escape_string"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbx_from As System.Windows.Forms.TextBox
    Friend WithEvents tbx_to As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbx_url As System.Windows.Forms.TextBox
    Friend WithEvents btn_go As System.Windows.Forms.Button
    Friend WithEvents tbx_html As System.Windows.Forms.TextBox
    Friend WithEvents tbx_data As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tbx_media As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
