<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_country_multichek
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_country_multichek))
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lbl_count = New System.Windows.Forms.Label()
        Me.btn_country_uncheck_all = New System.Windows.Forms.Button()
        Me.btn_country_check_all = New System.Windows.Forms.Button()
        Me.lst_country = New System.Windows.Forms.ListView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(1000, 680)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(60, 26)
        Me.btn_cancel.TabIndex = 48
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(928, 680)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(66, 26)
        Me.btn_save.TabIndex = 47
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Country"
        Me.ColumnHeader1.Width = 250
        '
        'lbl_count
        '
        Me.lbl_count.Location = New System.Drawing.Point(200, 680)
        Me.lbl_count.Name = "lbl_count"
        Me.lbl_count.Size = New System.Drawing.Size(134, 26)
        Me.lbl_count.TabIndex = 38
        Me.lbl_count.Text = "Number of Review to read:"
        '
        'btn_country_uncheck_all
        '
        Me.btn_country_uncheck_all.Location = New System.Drawing.Point(98, 680)
        Me.btn_country_uncheck_all.Name = "btn_country_uncheck_all"
        Me.btn_country_uncheck_all.Size = New System.Drawing.Size(87, 26)
        Me.btn_country_uncheck_all.TabIndex = 29
        Me.btn_country_uncheck_all.Text = "Un Check All"
        Me.btn_country_uncheck_all.UseVisualStyleBackColor = True
        '
        'btn_country_check_all
        '
        Me.btn_country_check_all.Location = New System.Drawing.Point(5, 680)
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
        Me.lst_country.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lst_country.Location = New System.Drawing.Point(8, 19)
        Me.lst_country.Name = "lst_country"
        Me.lst_country.ShowItemToolTips = True
        Me.lst_country.Size = New System.Drawing.Size(1052, 655)
        Me.lst_country.TabIndex = 23
        Me.lst_country.UseCompatibleStateImageBehavior = False
        Me.lst_country.View = System.Windows.Forms.View.List
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_cancel)
        Me.GroupBox1.Controls.Add(Me.lbl_count)
        Me.GroupBox1.Controls.Add(Me.btn_save)
        Me.GroupBox1.Controls.Add(Me.btn_country_uncheck_all)
        Me.GroupBox1.Controls.Add(Me.btn_country_check_all)
        Me.GroupBox1.Controls.Add(Me.lst_country)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1066, 711)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        '
        'frm_country_multichek
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1070, 717)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_country_multichek"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Country of Comment:"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbl_count As System.Windows.Forms.Label
    Friend WithEvents btn_country_uncheck_all As System.Windows.Forms.Button
    Friend WithEvents btn_country_check_all As System.Windows.Forms.Button
    Friend WithEvents lst_country As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
