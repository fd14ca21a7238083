<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_saving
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
        Me.radio_comma = New System.Windows.Forms.RadioButton()
        Me.radio_tab = New System.Windows.Forms.RadioButton()
        Me.radio_semicolon = New System.Windows.Forms.RadioButton()
        Me.radio_pipe = New System.Windows.Forms.RadioButton()
        Me.radio_xls = New System.Windows.Forms.RadioButton()
        Me.radio_xml = New System.Windows.Forms.RadioButton()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chk_open_after_save = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'radio_comma
        '
        Me.radio_comma.AutoSize = True
        Me.radio_comma.Location = New System.Drawing.Point(22, 12)
        Me.radio_comma.Name = "radio_comma"
        Me.radio_comma.Size = New System.Drawing.Size(104, 17)
        Me.radio_comma.TabIndex = 0
        Me.radio_comma.Text = "Comma delimited"
        Me.radio_comma.UseVisualStyleBackColor = True
        '
        'radio_tab
        '
        Me.radio_tab.AutoSize = True
        Me.radio_tab.Location = New System.Drawing.Point(22, 35)
        Me.radio_tab.Name = "radio_tab"
        Me.radio_tab.Size = New System.Drawing.Size(88, 17)
        Me.radio_tab.TabIndex = 1
        Me.radio_tab.Text = "Tab delimited"
        Me.radio_tab.UseVisualStyleBackColor = True
        '
        'radio_semicolon
        '
        Me.radio_semicolon.AutoSize = True
        Me.radio_semicolon.Location = New System.Drawing.Point(22, 58)
        Me.radio_semicolon.Name = "radio_semicolon"
        Me.radio_semicolon.Size = New System.Drawing.Size(118, 17)
        Me.radio_semicolon.TabIndex = 2
        Me.radio_semicolon.Text = "Semicolon delimited"
        Me.radio_semicolon.UseVisualStyleBackColor = True
        '
        'radio_pipe
        '
        Me.radio_pipe.AutoSize = True
        Me.radio_pipe.Location = New System.Drawing.Point(22, 81)
        Me.radio_pipe.Name = "radio_pipe"
        Me.radio_pipe.Size = New System.Drawing.Size(90, 17)
        Me.radio_pipe.TabIndex = 3
        Me.radio_pipe.Text = "Pipe delimited"
        Me.radio_pipe.UseVisualStyleBackColor = True
        '
        'radio_xls
        '
        Me.radio_xls.AutoSize = True
        Me.radio_xls.Location = New System.Drawing.Point(128, 128)
        Me.radio_xls.Name = "radio_xls"
        Me.radio_xls.Size = New System.Drawing.Size(45, 17)
        Me.radio_xls.TabIndex = 4
        Me.radio_xls.Text = "XLS"
        Me.radio_xls.UseVisualStyleBackColor = True
        Me.radio_xls.Visible = False
        '
        'radio_xml
        '
        Me.radio_xml.AutoSize = True
        Me.radio_xml.Checked = True
        Me.radio_xml.Location = New System.Drawing.Point(22, 104)
        Me.radio_xml.Name = "radio_xml"
        Me.radio_xml.Size = New System.Drawing.Size(47, 17)
        Me.radio_xml.TabIndex = 5
        Me.radio_xml.TabStop = True
        Me.radio_xml.Text = "XML"
        Me.radio_xml.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(64, 188)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(58, 26)
        Me.btn_save.TabIndex = 6
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(128, 188)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(58, 26)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chk_open_after_save
        '
        Me.chk_open_after_save.AutoSize = True
        Me.chk_open_after_save.Checked = True
        Me.chk_open_after_save.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_open_after_save.Location = New System.Drawing.Point(22, 149)
        Me.chk_open_after_save.Name = "chk_open_after_save"
        Me.chk_open_after_save.Size = New System.Drawing.Size(102, 17)
        Me.chk_open_after_save.TabIndex = 8
        Me.chk_open_after_save.Text = "Open after save"
        Me.chk_open_after_save.UseVisualStyleBackColor = True
        '
        'frm_saving
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(198, 226)
        Me.ControlBox = False
        Me.Controls.Add(Me.chk_open_after_save)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.radio_xml)
        Me.Controls.Add(Me.radio_xls)
        Me.Controls.Add(Me.radio_pipe)
        Me.Controls.Add(Me.radio_semicolon)
        Me.Controls.Add(Me.radio_tab)
        Me.Controls.Add(Me.radio_comma)
        Me.Name = "frm_saving"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radio_comma As System.Windows.Forms.RadioButton
    Friend WithEvents radio_tab As System.Windows.Forms.RadioButton
    Friend WithEvents radio_semicolon As System.Windows.Forms.RadioButton
    Friend WithEvents radio_pipe As System.Windows.Forms.RadioButton
    Friend WithEvents radio_xls As System.Windows.Forms.RadioButton
    Friend WithEvents radio_xml As System.Windows.Forms.RadioButton
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chk_open_after_save As System.Windows.Forms.CheckBox
End Class
