<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_country_store_front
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
        Me.lst_data = New System.Windows.Forms.ListView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tbx_url = New System.Windows.Forms.TextBox()
        Me.lbl_count = New System.Windows.Forms.Label()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lst_data
        '
        Me.lst_data.FullRowSelect = True
        Me.lst_data.HideSelection = False
        Me.lst_data.Location = New System.Drawing.Point(12, 74)
        Me.lst_data.Name = "lst_data"
        Me.lst_data.Size = New System.Drawing.Size(745, 312)
        Me.lst_data.TabIndex = 22
        Me.lst_data.UseCompatibleStateImageBehavior = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 32)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tbx_url
        '
        Me.tbx_url.Location = New System.Drawing.Point(215, 24)
        Me.tbx_url.Name = "tbx_url"
        Me.tbx_url.Size = New System.Drawing.Size(508, 20)
        Me.tbx_url.TabIndex = 24
        Me.tbx_url.Text = "http://itunes.apple.com/WebObjects/MZStore.woa/wa/countrySelectorPage"
        '
        'lbl_count
        '
        Me.lbl_count.AutoSize = True
        Me.lbl_count.Location = New System.Drawing.Point(782, 21)
        Me.lbl_count.Name = "lbl_count"
        Me.lbl_count.Size = New System.Drawing.Size(39, 13)
        Me.lbl_count.TabIndex = 25
        Me.lbl_count.Text = "Label1"
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 392)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(96, 39)
        Me.btn_save.TabIndex = 26
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'frm_country_store_front
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(929, 477)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.lbl_count)
        Me.Controls.Add(Me.tbx_url)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lst_data)
        Me.Name = "frm_country_store_front"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_country_store_front"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lst_data As System.Windows.Forms.ListView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tbx_url As System.Windows.Forms.TextBox
    Friend WithEvents lbl_count As System.Windows.Forms.Label
    Friend WithEvents btn_save As System.Windows.Forms.Button
End Class
