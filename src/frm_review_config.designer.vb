<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_review_config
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_count = New System.Windows.Forms.Label()
        Me.btn_country_uncheck_all = New System.Windows.Forms.Button()
        Me.btn_country_check_all = New System.Windows.Forms.Button()
        Me.lst_country = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb_sort_by = New System.Windows.Forms.ComboBox()
        Me.cmb_number_of_review = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk_ask_again = New System.Windows.Forms.CheckBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_count)
        Me.GroupBox1.Controls.Add(Me.btn_country_uncheck_all)
        Me.GroupBox1.Controls.Add(Me.btn_country_check_all)
        Me.GroupBox1.Controls.Add(Me.lst_country)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(370, 525)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Country of Review"
        '
        'lbl_count
        '
        Me.lbl_count.Location = New System.Drawing.Point(211, 491)
        Me.lbl_count.Name = "lbl_count"
        Me.lbl_count.Size = New System.Drawing.Size(134, 13)
        Me.lbl_count.TabIndex = 38
        Me.lbl_count.Text = "Number of Review to read:"
        '
        'btn_country_uncheck_all
        '
        Me.btn_country_uncheck_all.Location = New System.Drawing.Point(101, 484)
        Me.btn_country_uncheck_all.Name = "btn_country_uncheck_all"
        Me.btn_country_uncheck_all.Size = New System.Drawing.Size(87, 26)
        Me.btn_country_uncheck_all.TabIndex = 29
        Me.btn_country_uncheck_all.Text = "Un Check All"
        Me.btn_country_uncheck_all.UseVisualStyleBackColor = True
        '
        'btn_country_check_all
        '
        Me.btn_country_check_all.Location = New System.Drawing.Point(8, 484)
        Me.btn_country_check_all.Name = "btn_country_check_all"
        Me.btn_country_check_all.Size = New System.Drawing.Size(87, 26)
        Me.btn_country_check_all.TabIndex = 28
        Me.btn_country_check_all.Text = "Check All"
        Me.btn_country_check_all.UseVisualStyleBackColor = True
        '
        'lst_country
        '
        Me.lst_country.CheckBoxes = True
        Me.lst_country.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lst_country.Location = New System.Drawing.Point(8, 19)
        Me.lst_country.Name = "lst_country"
        Me.lst_country.ShowItemToolTips = True
        Me.lst_country.Size = New System.Drawing.Size(356, 459)
        Me.lst_country.TabIndex = 23
        Me.lst_country.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Country"
        Me.ColumnHeader1.Width = 250
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Sort By:"
        '
        'cmb_sort_by
        '
        Me.cmb_sort_by.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sort_by.FormattingEnabled = True
        Me.cmb_sort_by.Location = New System.Drawing.Point(67, 6)
        Me.cmb_sort_by.Name = "cmb_sort_by"
        Me.cmb_sort_by.Size = New System.Drawing.Size(92, 21)
        Me.cmb_sort_by.TabIndex = 35
        '
        'cmb_number_of_review
        '
        Me.cmb_number_of_review.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_number_of_review.FormattingEnabled = True
        Me.cmb_number_of_review.Location = New System.Drawing.Point(305, 9)
        Me.cmb_number_of_review.Name = "cmb_number_of_review"
        Me.cmb_number_of_review.Size = New System.Drawing.Size(77, 21)
        Me.cmb_number_of_review.TabIndex = 36
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(165, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Number of Review to read:"
        '
        'chk_ask_again
        '
        Me.chk_ask_again.AutoSize = True
        Me.chk_ask_again.Location = New System.Drawing.Point(12, 574)
        Me.chk_ask_again.Name = "chk_ask_again"
        Me.chk_ask_again.Size = New System.Drawing.Size(172, 17)
        Me.chk_ask_again.TabIndex = 38
        Me.chk_ask_again.Text = "Don't show this message again"
        Me.chk_ask_again.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(190, 567)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(135, 26)
        Me.btn_save.TabIndex = 39
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(331, 568)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(51, 26)
        Me.btn_cancel.TabIndex = 40
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'frm_review_config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(385, 606)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.chk_ask_again)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_number_of_review)
        Me.Controls.Add(Me.cmb_sort_by)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_review_config"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Config:"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lst_country As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_country_check_all As System.Windows.Forms.Button
    Friend WithEvents btn_country_uncheck_all As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_sort_by As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_number_of_review As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk_ask_again As System.Windows.Forms.CheckBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_count As System.Windows.Forms.Label

End Class
