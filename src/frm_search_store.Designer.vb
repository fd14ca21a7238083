<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_search_store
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_search_store))
        Me.tbx_keyword = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_search = New System.Windows.Forms.Button()
        Me.cmb_media = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ts_status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btn_read_review = New System.Windows.Forms.Button()
        Me.ImageFlage = New System.Windows.Forms.ImageList(Me.components)
        Me.tv_explore = New System.Windows.Forms.TreeView()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.panel_detail_top = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tbx_country_of_review = New System.Windows.Forms.TextBox()
        Me.lnk_country_of_review = New System.Windows.Forms.LinkLabel()
        Me.pic_icon75 = New System.Windows.Forms.PictureBox()
        Me.cmb_number_of_review = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmb_sort_by = New System.Windows.Forms.ComboBox()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btn_translate2 = New System.Windows.Forms.Button()
        Me.grid_review = New System.Windows.Forms.DataGridView()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btn_summary_translate = New System.Windows.Forms.Button()
        Me.grid_summary = New System.Windows.Forms.DataGridView()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.pict_icon = New System.Windows.Forms.PictureBox()
        Me.tbx_id = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbx_size = New System.Windows.Forms.TextBox()
        Me.tbx_image_url = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbx_seller = New System.Windows.Forms.TextBox()
        Me.tbx_requirement = New System.Windows.Forms.TextBox()
        Me.tbx_version = New System.Windows.Forms.TextBox()
        Me.tbx_media_url = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbx_category = New System.Windows.Forms.TextBox()
        Me.tbx_copy_right = New System.Windows.Forms.TextBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.btn_desc_translate = New System.Windows.Forms.Button()
        Me.tbx_description = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btn_whatsnew_translate = New System.Windows.Forms.Button()
        Me.tbx_what_new = New System.Windows.Forms.TextBox()
        Me.chk_display_icon = New System.Windows.Forms.CheckBox()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.grid_search = New System.Windows.Forms.DataGridView()
        Me.panel_get_review = New System.Windows.Forms.Panel()
        Me.btn_trnslate1 = New System.Windows.Forms.Button()
        Me.btn_save_list_to_csv = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pict_flag = New System.Windows.Forms.PictureBox()
        Me.ts_storefront = New System.Windows.Forms.LinkLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpOnTheWEBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panel_detail_top.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.pic_icon75, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.grid_review, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.grid_summary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pict_icon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.grid_search, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_get_review.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pict_flag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbx_keyword
        '
        Me.tbx_keyword.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbx_keyword.Location = New System.Drawing.Point(20, 85)
        Me.tbx_keyword.Name = "tbx_keyword"
        Me.tbx_keyword.Size = New System.Drawing.Size(97, 24)
        Me.tbx_keyword.TabIndex = 17
        Me.tbx_keyword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(39, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Keyword:"
        '
        'btn_search
        '
        Me.btn_search.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_search.Image = My.Resources.Resources.search24
        Me.btn_search.Location = New System.Drawing.Point(48, 115)
        Me.btn_search.Name = "btn_search"
        Me.btn_search.Size = New System.Drawing.Size(41, 41)
        Me.btn_search.TabIndex = 18
        Me.btn_search.UseVisualStyleBackColor = True
        '
        'cmb_media
        '
        Me.cmb_media.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_media.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_media.FormattingEnabled = True
        Me.cmb_media.Location = New System.Drawing.Point(18, 39)
        Me.cmb_media.Name = "cmb_media"
        Me.cmb_media.Size = New System.Drawing.Size(101, 24)
        Me.cmb_media.TabIndex = 26
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "App/Media Type:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_status})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 752)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1305, 22)
        Me.StatusStrip1.TabIndex = 30
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ts_status
        '
        Me.ts_status.Name = "ts_status"
        Me.ts_status.Size = New System.Drawing.Size(35, 17)
        Me.ts_status.Text = "Label"
        '
        'btn_read_review
        '
        Me.btn_read_review.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_read_review.Image = My.Resources.Resources.refresh24
        Me.btn_read_review.Location = New System.Drawing.Point(335, 7)
        Me.btn_read_review.Name = "btn_read_review"
        Me.btn_read_review.Size = New System.Drawing.Size(43, 38)
        Me.btn_read_review.TabIndex = 28
        Me.btn_read_review.UseVisualStyleBackColor = True
        '
        'ImageFlage
        '
        Me.ImageFlage.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageFlage.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageFlage.TransparentColor = System.Drawing.Color.Transparent
        '
        'tv_explore
        '
        Me.tv_explore.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tv_explore.Location = New System.Drawing.Point(6, 19)
        Me.tv_explore.Name = "tv_explore"
        Me.tv_explore.Size = New System.Drawing.Size(209, 141)
        Me.tv_explore.TabIndex = 0
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Location = New System.Drawing.Point(398, 3)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(904, 722)
        Me.TabControl3.TabIndex = 41
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(896, 693)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Comment"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.panel_detail_top, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl4, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 93.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(890, 687)
        Me.TableLayoutPanel1.TabIndex = 43
        '
        'panel_detail_top
        '
        Me.panel_detail_top.Controls.Add(Me.TableLayoutPanel4)
        Me.panel_detail_top.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel_detail_top.Location = New System.Drawing.Point(3, 3)
        Me.panel_detail_top.Name = "panel_detail_top"
        Me.panel_detail_top.Size = New System.Drawing.Size(884, 87)
        Me.panel_detail_top.TabIndex = 37
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 8
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Button1, 7, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.tbx_country_of_review, 6, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lnk_country_of_review, 5, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.pic_icon75, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.cmb_number_of_review, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label9, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label4, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.cmb_sort_by, 2, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(884, 87)
        Me.TableLayoutPanel4.TabIndex = 47
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button1.Image = My.Resources.Resources.refresh24
        Me.Button1.Location = New System.Drawing.Point(834, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(43, 39)
        Me.Button1.TabIndex = 48
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tbx_country_of_review
        '
        Me.tbx_country_of_review.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbx_country_of_review.Enabled = False
        Me.tbx_country_of_review.Location = New System.Drawing.Point(480, 3)
        Me.tbx_country_of_review.Multiline = True
        Me.tbx_country_of_review.Name = "tbx_country_of_review"
        Me.tbx_country_of_review.Size = New System.Drawing.Size(345, 81)
        Me.tbx_country_of_review.TabIndex = 43
        '
        'lnk_country_of_review
        '
        Me.lnk_country_of_review.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lnk_country_of_review.Location = New System.Drawing.Point(402, 20)
        Me.lnk_country_of_review.Name = "lnk_country_of_review"
        Me.lnk_country_of_review.Size = New System.Drawing.Size(71, 46)
        Me.lnk_country_of_review.TabIndex = 46
        Me.lnk_country_of_review.TabStop = True
        Me.lnk_country_of_review.Text = "Country of comment:"
        '
        'pic_icon75
        '
        Me.pic_icon75.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pic_icon75.Image = My.Resources.Resources.initial_picture
        Me.pic_icon75.InitialImage = My.Resources.Resources.initial_picture
        Me.pic_icon75.Location = New System.Drawing.Point(3, 19)
        Me.pic_icon75.Name = "pic_icon75"
        Me.pic_icon75.Size = New System.Drawing.Size(47, 49)
        Me.pic_icon75.TabIndex = 39
        Me.pic_icon75.TabStop = False
        '
        'cmb_number_of_review
        '
        Me.cmb_number_of_review.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmb_number_of_review.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_number_of_review.FormattingEnabled = True
        Me.cmb_number_of_review.Location = New System.Drawing.Point(325, 33)
        Me.cmb_number_of_review.Name = "cmb_number_of_review"
        Me.cmb_number_of_review.Size = New System.Drawing.Size(70, 24)
        Me.cmb_number_of_review.TabIndex = 40
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.Location = New System.Drawing.Point(63, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Type:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.Location = New System.Drawing.Point(235, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 53)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Number of Comment to read:"
        '
        'cmb_sort_by
        '
        Me.cmb_sort_by.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmb_sort_by.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sort_by.FormattingEnabled = True
        Me.cmb_sort_by.Location = New System.Drawing.Point(115, 33)
        Me.cmb_sort_by.Name = "cmb_sort_by"
        Me.cmb_sort_by.Size = New System.Drawing.Size(108, 24)
        Me.cmb_sort_by.TabIndex = 39
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPage3)
        Me.TabControl4.Controls.Add(Me.TabPage8)
        Me.TabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl4.Location = New System.Drawing.Point(3, 96)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(884, 588)
        Me.TabControl4.TabIndex = 38
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.btn_translate2)
        Me.TabPage3.Controls.Add(Me.grid_review)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(876, 559)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Detail"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Image = My.Resources.Resources.save
        Me.Button2.Location = New System.Drawing.Point(772, 505)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(44, 43)
        Me.Button2.TabIndex = 41
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btn_translate2
        '
        Me.btn_translate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_translate2.Image = My.Resources.Resources.translate24
        Me.btn_translate2.Location = New System.Drawing.Point(823, 505)
        Me.btn_translate2.Name = "btn_translate2"
        Me.btn_translate2.Size = New System.Drawing.Size(44, 43)
        Me.btn_translate2.TabIndex = 40
        Me.btn_translate2.UseVisualStyleBackColor = True
        '
        'grid_review
        '
        Me.grid_review.AllowUserToAddRows = False
        Me.grid_review.AllowUserToDeleteRows = False
        Me.grid_review.AllowUserToOrderColumns = True
        Me.grid_review.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_review.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_review.Location = New System.Drawing.Point(3, 3)
        Me.grid_review.Name = "grid_review"
        Me.grid_review.ReadOnly = True
        Me.grid_review.RowHeadersVisible = False
        Me.grid_review.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grid_review.Size = New System.Drawing.Size(870, 553)
        Me.grid_review.TabIndex = 36
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Button3)
        Me.TabPage8.Controls.Add(Me.btn_summary_translate)
        Me.TabPage8.Controls.Add(Me.grid_summary)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(876, 559)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Summary"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Image = My.Resources.Resources.save
        Me.Button3.Location = New System.Drawing.Point(772, 497)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(44, 43)
        Me.Button3.TabIndex = 42
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btn_summary_translate
        '
        Me.btn_summary_translate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_summary_translate.Image = My.Resources.Resources.translate24
        Me.btn_summary_translate.Location = New System.Drawing.Point(823, 497)
        Me.btn_summary_translate.Name = "btn_summary_translate"
        Me.btn_summary_translate.Size = New System.Drawing.Size(44, 43)
        Me.btn_summary_translate.TabIndex = 41
        Me.btn_summary_translate.UseVisualStyleBackColor = True
        '
        'grid_summary
        '
        Me.grid_summary.AllowUserToAddRows = False
        Me.grid_summary.AllowUserToDeleteRows = False
        Me.grid_summary.BackgroundColor = System.Drawing.Color.White
        Me.grid_summary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_summary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_summary.Location = New System.Drawing.Point(3, 3)
        Me.grid_summary.MultiSelect = False
        Me.grid_summary.Name = "grid_summary"
        Me.grid_summary.ReadOnly = True
        Me.grid_summary.RowHeadersVisible = False
        Me.grid_summary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grid_summary.Size = New System.Drawing.Size(870, 556)
        Me.grid_summary.TabIndex = 36
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(896, 693)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "App/Media information"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl2, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 249.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(890, 687)
        Me.TableLayoutPanel2.TabIndex = 41
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LinkLabel2)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.pict_icon)
        Me.Panel1.Controls.Add(Me.tbx_id)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.tbx_size)
        Me.Panel1.Controls.Add(Me.tbx_image_url)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.tbx_seller)
        Me.Panel1.Controls.Add(Me.tbx_requirement)
        Me.Panel1.Controls.Add(Me.tbx_version)
        Me.Panel1.Controls.Add(Me.tbx_media_url)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.tbx_category)
        Me.Panel1.Controls.Add(Me.tbx_copy_right)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(884, 243)
        Me.Panel1.TabIndex = 43
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(197, 37)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(74, 16)
        Me.LinkLabel2.TabIndex = 43
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Image URL:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(197, 6)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(98, 16)
        Me.LinkLabel1.TabIndex = 42
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "App/Media URL:"
        '
        'pict_icon
        '
        Me.pict_icon.Image = My.Resources.Resources.initial_picture
        Me.pict_icon.InitialImage = My.Resources.Resources.initial_picture
        Me.pict_icon.Location = New System.Drawing.Point(3, 9)
        Me.pict_icon.Name = "pict_icon"
        Me.pict_icon.Size = New System.Drawing.Size(150, 150)
        Me.pict_icon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pict_icon.TabIndex = 36
        Me.pict_icon.TabStop = False
        '
        'tbx_id
        '
        Me.tbx_id.Location = New System.Drawing.Point(307, 74)
        Me.tbx_id.Name = "tbx_id"
        Me.tbx_id.Size = New System.Drawing.Size(138, 24)
        Me.tbx_id.TabIndex = 39
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(197, 74)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 16)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "ID:"
        '
        'tbx_size
        '
        Me.tbx_size.Location = New System.Drawing.Point(307, 171)
        Me.tbx_size.Name = "tbx_size"
        Me.tbx_size.Size = New System.Drawing.Size(138, 24)
        Me.tbx_size.TabIndex = 28
        '
        'tbx_image_url
        '
        Me.tbx_image_url.Location = New System.Drawing.Point(307, 41)
        Me.tbx_image_url.Name = "tbx_image_url"
        Me.tbx_image_url.Size = New System.Drawing.Size(763, 24)
        Me.tbx_image_url.TabIndex = 38
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(197, 171)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 16)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Size:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(197, 138)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 16)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Version:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(453, 150)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 16)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Requirement:"
        '
        'tbx_seller
        '
        Me.tbx_seller.Location = New System.Drawing.Point(555, 77)
        Me.tbx_seller.Name = "tbx_seller"
        Me.tbx_seller.Size = New System.Drawing.Size(515, 24)
        Me.tbx_seller.TabIndex = 30
        '
        'tbx_requirement
        '
        Me.tbx_requirement.Location = New System.Drawing.Point(555, 142)
        Me.tbx_requirement.Multiline = True
        Me.tbx_requirement.Name = "tbx_requirement"
        Me.tbx_requirement.Size = New System.Drawing.Size(515, 51)
        Me.tbx_requirement.TabIndex = 34
        '
        'tbx_version
        '
        Me.tbx_version.Location = New System.Drawing.Point(307, 138)
        Me.tbx_version.Name = "tbx_version"
        Me.tbx_version.Size = New System.Drawing.Size(138, 24)
        Me.tbx_version.TabIndex = 26
        '
        'tbx_media_url
        '
        Me.tbx_media_url.Location = New System.Drawing.Point(307, 9)
        Me.tbx_media_url.Name = "tbx_media_url"
        Me.tbx_media_url.Size = New System.Drawing.Size(738, 24)
        Me.tbx_media_url.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(453, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Seller"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(197, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 16)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Category:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(453, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 16)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Copyright:"
        '
        'tbx_category
        '
        Me.tbx_category.Location = New System.Drawing.Point(307, 106)
        Me.tbx_category.Name = "tbx_category"
        Me.tbx_category.Size = New System.Drawing.Size(138, 24)
        Me.tbx_category.TabIndex = 22
        '
        'tbx_copy_right
        '
        Me.tbx_copy_right.Location = New System.Drawing.Point(555, 114)
        Me.tbx_copy_right.Multiline = True
        Me.tbx_copy_right.Name = "tbx_copy_right"
        Me.tbx_copy_right.Size = New System.Drawing.Size(515, 22)
        Me.tbx_copy_right.TabIndex = 32
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(3, 252)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(884, 432)
        Me.TabControl2.TabIndex = 42
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btn_desc_translate)
        Me.TabPage4.Controls.Add(Me.tbx_description)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(876, 403)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Description:"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btn_desc_translate
        '
        Me.btn_desc_translate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_desc_translate.Image = My.Resources.Resources.translate24
        Me.btn_desc_translate.Location = New System.Drawing.Point(827, 352)
        Me.btn_desc_translate.Name = "btn_desc_translate"
        Me.btn_desc_translate.Size = New System.Drawing.Size(44, 43)
        Me.btn_desc_translate.TabIndex = 41
        Me.btn_desc_translate.UseVisualStyleBackColor = True
        '
        'tbx_description
        '
        Me.tbx_description.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbx_description.Location = New System.Drawing.Point(3, 3)
        Me.tbx_description.Multiline = True
        Me.tbx_description.Name = "tbx_description"
        Me.tbx_description.Size = New System.Drawing.Size(870, 397)
        Me.tbx_description.TabIndex = 36
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btn_whatsnew_translate)
        Me.TabPage5.Controls.Add(Me.tbx_what_new)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1227, 589)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "What's New:"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btn_whatsnew_translate
        '
        Me.btn_whatsnew_translate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_whatsnew_translate.Image = My.Resources.Resources.translate24
        Me.btn_whatsnew_translate.Location = New System.Drawing.Point(1178, 540)
        Me.btn_whatsnew_translate.Name = "btn_whatsnew_translate"
        Me.btn_whatsnew_translate.Size = New System.Drawing.Size(44, 43)
        Me.btn_whatsnew_translate.TabIndex = 42
        Me.btn_whatsnew_translate.UseVisualStyleBackColor = True
        '
        'tbx_what_new
        '
        Me.tbx_what_new.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbx_what_new.Location = New System.Drawing.Point(0, 0)
        Me.tbx_what_new.Multiline = True
        Me.tbx_what_new.Name = "tbx_what_new"
        Me.tbx_what_new.Size = New System.Drawing.Size(1227, 592)
        Me.tbx_what_new.TabIndex = 38
        '
        'chk_display_icon
        '
        Me.chk_display_icon.Checked = True
        Me.chk_display_icon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_display_icon.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_display_icon.Location = New System.Drawing.Point(230, 13)
        Me.chk_display_icon.Name = "chk_display_icon"
        Me.chk_display_icon.Size = New System.Drawing.Size(127, 39)
        Me.chk_display_icon.TabIndex = 31
        Me.chk_display_icon.Text = "Display app/media icon"
        Me.chk_display_icon.UseVisualStyleBackColor = True
        '
        'TabControl5
        '
        Me.TabControl5.Controls.Add(Me.TabPage9)
        Me.TabControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl5.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl5.Location = New System.Drawing.Point(3, 257)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(383, 399)
        Me.TabControl5.TabIndex = 45
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.grid_search)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(375, 370)
        Me.TabPage9.TabIndex = 0
        Me.TabPage9.Text = "App/Media List"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'grid_search
        '
        Me.grid_search.AllowUserToAddRows = False
        Me.grid_search.AllowUserToDeleteRows = False
        Me.grid_search.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.grid_search.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grid_search.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_search.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid_search.Location = New System.Drawing.Point(3, 3)
        Me.grid_search.MultiSelect = False
        Me.grid_search.Name = "grid_search"
        Me.grid_search.ReadOnly = True
        Me.grid_search.RowHeadersVisible = False
        Me.grid_search.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grid_search.Size = New System.Drawing.Size(369, 364)
        Me.grid_search.TabIndex = 42
        '
        'panel_get_review
        '
        Me.panel_get_review.Controls.Add(Me.btn_trnslate1)
        Me.panel_get_review.Controls.Add(Me.btn_read_review)
        Me.panel_get_review.Controls.Add(Me.btn_save_list_to_csv)
        Me.panel_get_review.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel_get_review.Location = New System.Drawing.Point(3, 662)
        Me.panel_get_review.Name = "panel_get_review"
        Me.panel_get_review.Size = New System.Drawing.Size(383, 57)
        Me.panel_get_review.TabIndex = 41
        '
        'btn_trnslate1
        '
        Me.btn_trnslate1.Image = My.Resources.Resources.translate24
        Me.btn_trnslate1.Location = New System.Drawing.Point(63, 7)
        Me.btn_trnslate1.Name = "btn_trnslate1"
        Me.btn_trnslate1.Size = New System.Drawing.Size(44, 42)
        Me.btn_trnslate1.TabIndex = 31
        Me.btn_trnslate1.UseVisualStyleBackColor = True
        '
        'btn_save_list_to_csv
        '
        Me.btn_save_list_to_csv.Image = My.Resources.Resources.save
        Me.btn_save_list_to_csv.Location = New System.Drawing.Point(5, 7)
        Me.btn_save_list_to_csv.Name = "btn_save_list_to_csv"
        Me.btn_save_list_to_csv.Size = New System.Drawing.Size(44, 42)
        Me.btn_save_list_to_csv.TabIndex = 30
        Me.btn_save_list_to_csv.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(376, 247)
        Me.Panel2.TabIndex = 46
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tv_explore)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(145, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 174)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Explore:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pict_flag)
        Me.GroupBox2.Controls.Add(Me.chk_display_icon)
        Me.GroupBox2.Controls.Add(Me.ts_storefront)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(372, 62)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Store:"
        '
        'pict_flag
        '
        Me.pict_flag.Location = New System.Drawing.Point(17, 15)
        Me.pict_flag.Name = "pict_flag"
        Me.pict_flag.Size = New System.Drawing.Size(45, 42)
        Me.pict_flag.TabIndex = 28
        Me.pict_flag.TabStop = False
        '
        'ts_storefront
        '
        Me.ts_storefront.AutoSize = True
        Me.ts_storefront.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ts_storefront.Location = New System.Drawing.Point(70, 21)
        Me.ts_storefront.Name = "ts_storefront"
        Me.ts_storefront.Size = New System.Drawing.Size(87, 21)
        Me.ts_storefront.TabIndex = 0
        Me.ts_storefront.TabStop = True
        Me.ts_storefront.Text = "LinkLabel1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btn_search)
        Me.GroupBox3.Controls.Add(Me.cmb_media)
        Me.GroupBox3.Controls.Add(Me.tbx_keyword)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 67)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(136, 170)
        Me.GroupBox3.TabIndex = 43
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Search:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1305, 24)
        Me.MenuStrip1.TabIndex = 157
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpOnTheWEBToolStripMenuItem, Me.BuyToolStripMenuItem, Me.RegistrationToolStripMenuItem, Me.CheckForUpdateToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpOnTheWEBToolStripMenuItem
        '
        Me.HelpOnTheWEBToolStripMenuItem.Name = "HelpOnTheWEBToolStripMenuItem"
        Me.HelpOnTheWEBToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.HelpOnTheWEBToolStripMenuItem.Text = "Help on the WEB"
        '
        'BuyToolStripMenuItem
        '
        Me.BuyToolStripMenuItem.Name = "BuyToolStripMenuItem"
        Me.BuyToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.BuyToolStripMenuItem.Text = "Buy"
        '
        'RegistrationToolStripMenuItem
        '
        Me.RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        Me.RegistrationToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.RegistrationToolStripMenuItem.Text = "Registration"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.CheckForUpdateToolStripMenuItem.Text = "Check for updates"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.panel_get_review, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TabControl5, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 254.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(389, 722)
        Me.TableLayoutPanel3.TabIndex = 159
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 395.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.00612!))
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TabControl3, 1, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(1305, 728)
        Me.TableLayoutPanel5.TabIndex = 159
        '
        'frm_search_store
        '
        Me.AcceptButton = Me.btn_search
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1305, 774)
        Me.Controls.Add(Me.TableLayoutPanel5)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_search_store"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_search_store"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.panel_detail_top.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.pic_icon75, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.grid_review, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        CType(Me.grid_summary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pict_icon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        CType(Me.grid_search, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_get_review.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pict_flag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbx_keyword As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_search As System.Windows.Forms.Button
    Friend WithEvents cmb_media As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ts_status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btn_read_review As System.Windows.Forms.Button
    Friend WithEvents ImageFlage As System.Windows.Forms.ImageList
    Friend WithEvents tv_explore As System.Windows.Forms.TreeView
    Friend WithEvents panel_get_review As System.Windows.Forms.Panel
    Friend WithEvents pict_icon As System.Windows.Forms.PictureBox
    Friend WithEvents grid_summary As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpOnTheWEBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grid_search As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ts_storefront As System.Windows.Forms.LinkLabel
    Friend WithEvents tbx_country_of_review As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_number_of_review As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_sort_by As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chk_display_icon As System.Windows.Forms.CheckBox
    Friend WithEvents tbx_category As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbx_media_url As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbx_version As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbx_size As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbx_seller As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbx_copy_right As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbx_description As System.Windows.Forms.TextBox
    Friend WithEvents tbx_what_new As System.Windows.Forms.TextBox
    Public WithEvents tbx_requirement As System.Windows.Forms.TextBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents tbx_image_url As System.Windows.Forms.TextBox
    Friend WithEvents tbx_id As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents pict_flag As System.Windows.Forms.PictureBox
    Friend WithEvents grid_review As System.Windows.Forms.DataGridView
    Friend WithEvents btn_save_list_to_csv As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents panel_detail_top As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents pic_icon75 As System.Windows.Forms.PictureBox
    Friend WithEvents lnk_country_of_review As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_trnslate1 As System.Windows.Forms.Button
    Friend WithEvents btn_translate2 As System.Windows.Forms.Button
    Friend WithEvents btn_desc_translate As System.Windows.Forms.Button
    Friend WithEvents btn_whatsnew_translate As System.Windows.Forms.Button
    Friend WithEvents btn_summary_translate As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
End Class
