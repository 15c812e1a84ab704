<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Import_form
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Import_form))
        Me.dg1 = New System.Windows.Forms.DataGridView()
        Me.Cmenu_tools = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmenu_if = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_count_group = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_cg_cbox = New System.Windows.Forms.ToolStripComboBox()
        Me.cmenu_grg = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cmenu_grm = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_pick_random = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_grn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmenu_sef = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmenu_add = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_cnl = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_search = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_clear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmenu_setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_s_languege = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_s_l_cbox = New System.Windows.Forms.ToolStripComboBox()
        Me.cmenu_s_lef = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_s_mm = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_s_mm_min = New System.Windows.Forms.ToolStripTextBox()
        Me.cmenu_s_mm_max = New System.Windows.Forms.ToolStripTextBox()
        Me.cmenu_help = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_h_help = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_h_about = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_close_app = New System.Windows.Forms.ToolStripMenuItem()
        Me.menustrip = New System.Windows.Forms.MenuStrip()
        Me.menu_tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_if = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_count_group = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_cg_cbox = New System.Windows.Forms.ToolStripComboBox()
        Me.menu_grg = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_grm = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_pick_random = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_grn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowExportFormToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu_sef = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu_add = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_cnl = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_search = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_clear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menu_setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_s_languege = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_s_l_cbox = New System.Windows.Forms.ToolStripComboBox()
        Me.menu_s_lef = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_s_mm = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_s_mm_min = New System.Windows.Forms.ToolStripTextBox()
        Me.menu_s_mm_max = New System.Windows.Forms.ToolStripTextBox()
        Me.menu_help = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_h_help = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_l_about = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_close_app = New System.Windows.Forms.ToolStripMenuItem()
        Me.l_c = New System.Windows.Forms.Label()
        Me.Help_rgm = New System.Windows.Forms.HelpProvider()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Cmenu_tools.SuspendLayout()
        Me.menustrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'dg1
        '
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dg1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dg1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.ContextMenuStrip = Me.Cmenu_tools
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg1.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dg1.Location = New System.Drawing.Point(0, 0)
        Me.dg1.Margin = New System.Windows.Forms.Padding(4)
        Me.dg1.Name = "dg1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dg1.RowHeadersWidth = 62
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.dg1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dg1.Size = New System.Drawing.Size(381, 561)
        Me.dg1.TabIndex = 8
        '
        'Cmenu_tools
        '
        Me.Cmenu_tools.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Cmenu_tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenu_if, Me.cmenu_count_group, Me.cmenu_grg, Me.Cmenu_grm, Me.cmenu_pick_random, Me.cmenu_grn, Me.ToolStripSeparator3, Me.cmenu_sef, Me.ToolStripSeparator1, Me.cmenu_add, Me.cmenu_cnl, Me.cmenu_delete, Me.cmenu_search, Me.cmenu_clear, Me.ToolStripSeparator2, Me.cmenu_setting, Me.cmenu_help, Me.cmenu_close_app})
        Me.Cmenu_tools.Name = "Cmenu2"
        Me.Cmenu_tools.Size = New System.Drawing.Size(329, 502)
        '
        'cmenu_if
        '
        Me.cmenu_if.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_if.Image = My.Resources.Resources.import1
        Me.cmenu_if.Name = "cmenu_if"
        Me.cmenu_if.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_if.Text = "Import From Excel or txt file"
        '
        'cmenu_count_group
        '
        Me.cmenu_count_group.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenu_cg_cbox})
        Me.cmenu_count_group.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_count_group.Image = My.Resources.Resources.format_number
        Me.cmenu_count_group.Name = "cmenu_count_group"
        Me.cmenu_count_group.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_count_group.Text = "Count member"
        '
        'cmenu_cg_cbox
        '
        Me.cmenu_cg_cbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmenu_cg_cbox.DropDownHeight = 170
        Me.cmenu_cg_cbox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmenu_cg_cbox.DropDownWidth = 50
        Me.cmenu_cg_cbox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_cg_cbox.IntegralHeight = False
        Me.cmenu_cg_cbox.Name = "cmenu_cg_cbox"
        Me.cmenu_cg_cbox.Size = New System.Drawing.Size(75, 33)
        '
        'cmenu_grg
        '
        Me.cmenu_grg.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_grg.Image = My.Resources.Resources.thunder
        Me.cmenu_grg.Name = "cmenu_grg"
        Me.cmenu_grg.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_grg.Text = "Generate Random Group"
        '
        'Cmenu_grm
        '
        Me.Cmenu_grm.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmenu_grm.Image = My.Resources.Resources.thunder_brown
        Me.Cmenu_grm.Name = "Cmenu_grm"
        Me.Cmenu_grm.Size = New System.Drawing.Size(328, 32)
        Me.Cmenu_grm.Text = "Generate random members"
        '
        'cmenu_pick_random
        '
        Me.cmenu_pick_random.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmenu_pick_random.Image = My.Resources.Resources._select
        Me.cmenu_pick_random.Name = "cmenu_pick_random"
        Me.cmenu_pick_random.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_pick_random.Text = "Pick Random From List"
        '
        'cmenu_grn
        '
        Me.cmenu_grn.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmenu_grn.Image = My.Resources.Resources.random_symbol
        Me.cmenu_grn.Name = "cmenu_grn"
        Me.cmenu_grn.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_grn.Text = "Generate random number"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(325, 6)
        '
        'cmenu_sef
        '
        Me.cmenu_sef.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_sef.Image = My.Resources.Resources.export1
        Me.cmenu_sef.Name = "cmenu_sef"
        Me.cmenu_sef.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_sef.Text = "Show Export Form"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(325, 6)
        '
        'cmenu_add
        '
        Me.cmenu_add.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_add.Image = My.Resources.Resources.add
        Me.cmenu_add.Name = "cmenu_add"
        Me.cmenu_add.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_add.Text = "Add"
        '
        'cmenu_cnl
        '
        Me.cmenu_cnl.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmenu_cnl.Image = My.Resources.Resources.cnl_128
        Me.cmenu_cnl.Name = "cmenu_cnl"
        Me.cmenu_cnl.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_cnl.Text = "Create numbers list"
        '
        'cmenu_delete
        '
        Me.cmenu_delete.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_delete.Image = My.Resources.Resources.delete
        Me.cmenu_delete.Name = "cmenu_delete"
        Me.cmenu_delete.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_delete.Text = "Delete"
        '
        'cmenu_search
        '
        Me.cmenu_search.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_search.Image = My.Resources.Resources.search
        Me.cmenu_search.Name = "cmenu_search"
        Me.cmenu_search.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_search.Text = "Search"
        '
        'cmenu_clear
        '
        Me.cmenu_clear.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_clear.Image = My.Resources.Resources.Clear_list
        Me.cmenu_clear.Name = "cmenu_clear"
        Me.cmenu_clear.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_clear.Text = "Clear List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(325, 6)
        '
        'cmenu_setting
        '
        Me.cmenu_setting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenu_s_languege, Me.cmenu_s_lef, Me.cmenu_s_mm})
        Me.cmenu_setting.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmenu_setting.Image = My.Resources.Resources.setting_64_symbol
        Me.cmenu_setting.Name = "cmenu_setting"
        Me.cmenu_setting.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_setting.Text = "Setting"
        '
        'cmenu_s_languege
        '
        Me.cmenu_s_languege.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenu_s_l_cbox})
        Me.cmenu_s_languege.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_s_languege.Image = My.Resources.Resources.Untitled
        Me.cmenu_s_languege.Name = "cmenu_s_languege"
        Me.cmenu_s_languege.Size = New System.Drawing.Size(220, 30)
        Me.cmenu_s_languege.Text = "Language"
        '
        'cmenu_s_l_cbox
        '
        Me.cmenu_s_l_cbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmenu_s_l_cbox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmenu_s_l_cbox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_s_l_cbox.Name = "cmenu_s_l_cbox"
        Me.cmenu_s_l_cbox.Size = New System.Drawing.Size(100, 33)
        '
        'cmenu_s_lef
        '
        Me.cmenu_s_lef.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_s_lef.Name = "cmenu_s_lef"
        Me.cmenu_s_lef.Size = New System.Drawing.Size(220, 30)
        Me.cmenu_s_lef.Text = "Edit import list"
        '
        'cmenu_s_mm
        '
        Me.cmenu_s_mm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenu_s_mm_min, Me.cmenu_s_mm_max})
        Me.cmenu_s_mm.Name = "cmenu_s_mm"
        Me.cmenu_s_mm.Size = New System.Drawing.Size(220, 30)
        Me.cmenu_s_mm.Text = "Min-Max"
        '
        'cmenu_s_mm_min
        '
        Me.cmenu_s_mm_min.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.cmenu_s_mm_min.Name = "cmenu_s_mm_min"
        Me.cmenu_s_mm_min.Size = New System.Drawing.Size(100, 29)
        Me.cmenu_s_mm_min.ToolTipText = "Min"
        '
        'cmenu_s_mm_max
        '
        Me.cmenu_s_mm_max.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.cmenu_s_mm_max.Name = "cmenu_s_mm_max"
        Me.cmenu_s_mm_max.Size = New System.Drawing.Size(100, 29)
        Me.cmenu_s_mm_max.ToolTipText = "Max"
        '
        'cmenu_help
        '
        Me.cmenu_help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenu_h_help, Me.cmenu_h_about})
        Me.cmenu_help.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_help.Image = My.Resources.Resources.help
        Me.cmenu_help.Name = "cmenu_help"
        Me.cmenu_help.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_help.Text = "Help"
        '
        'cmenu_h_help
        '
        Me.cmenu_h_help.Name = "cmenu_h_help"
        Me.cmenu_h_help.Size = New System.Drawing.Size(149, 30)
        Me.cmenu_h_help.Text = "Help"
        '
        'cmenu_h_about
        '
        Me.cmenu_h_about.Name = "cmenu_h_about"
        Me.cmenu_h_about.Size = New System.Drawing.Size(149, 30)
        Me.cmenu_h_about.Text = "About"
        '
        'cmenu_close_app
        '
        Me.cmenu_close_app.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_close_app.Image = My.Resources.Resources.close_app_64_3
        Me.cmenu_close_app.Name = "cmenu_close_app"
        Me.cmenu_close_app.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_close_app.Text = "Close Application"
        '
        'menustrip
        '
        Me.menustrip.BackColor = System.Drawing.Color.WhiteSmoke
        Me.menustrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.menustrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_tools})
        Me.menustrip.Location = New System.Drawing.Point(0, 0)
        Me.menustrip.Name = "menustrip"
        Me.menustrip.Padding = New System.Windows.Forms.Padding(5, 1, 0, 1)
        Me.menustrip.Size = New System.Drawing.Size(381, 31)
        Me.menustrip.TabIndex = 9
        Me.menustrip.Text = "MenuStrip1"
        '
        'menu_tools
        '
        Me.menu_tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_if, Me.menu_count_group, Me.menu_grg, Me.menu_grm, Me.menu_pick_random, Me.menu_grn, Me.ShowExportFormToolStripMenuItem1, Me.menu_sef, Me.SearchToolStripMenuItem1, Me.menu_add, Me.menu_cnl, Me.menu_delete, Me.menu_search, Me.menu_clear, Me.ToolStripSeparator4, Me.menu_setting, Me.menu_help, Me.menu_close_app})
        Me.menu_tools.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_tools.Name = "menu_tools"
        Me.menu_tools.Size = New System.Drawing.Size(75, 29)
        Me.menu_tools.Text = "Menu"
        '
        'menu_if
        '
        Me.menu_if.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_if.Image = My.Resources.Resources.import1
        Me.menu_if.Name = "menu_if"
        Me.menu_if.Size = New System.Drawing.Size(334, 30)
        Me.menu_if.Text = "Import From Excel or txt file"
        '
        'menu_count_group
        '
        Me.menu_count_group.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_cg_cbox})
        Me.menu_count_group.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_count_group.Image = My.Resources.Resources.format_number
        Me.menu_count_group.Name = "menu_count_group"
        Me.menu_count_group.Size = New System.Drawing.Size(334, 30)
        Me.menu_count_group.Text = "Count member/group"
        '
        'menu_cg_cbox
        '
        Me.menu_cg_cbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.menu_cg_cbox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.menu_cg_cbox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_cg_cbox.Name = "menu_cg_cbox"
        Me.menu_cg_cbox.Size = New System.Drawing.Size(100, 33)
        '
        'menu_grg
        '
        Me.menu_grg.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_grg.Image = My.Resources.Resources.thunder
        Me.menu_grg.Name = "menu_grg"
        Me.menu_grg.Size = New System.Drawing.Size(334, 30)
        Me.menu_grg.Text = "Generate random groups"
        '
        'menu_grm
        '
        Me.menu_grm.Image = My.Resources.Resources.thunder_brown
        Me.menu_grm.Name = "menu_grm"
        Me.menu_grm.Size = New System.Drawing.Size(334, 30)
        Me.menu_grm.Text = "Generate random members"
        '
        'menu_pick_random
        '
        Me.menu_pick_random.Image = My.Resources.Resources._select
        Me.menu_pick_random.Name = "menu_pick_random"
        Me.menu_pick_random.Size = New System.Drawing.Size(334, 30)
        Me.menu_pick_random.Text = "Pick Random From List"
        '
        'menu_grn
        '
        Me.menu_grn.Image = My.Resources.Resources.random_symbol
        Me.menu_grn.Name = "menu_grn"
        Me.menu_grn.Size = New System.Drawing.Size(334, 30)
        Me.menu_grn.Text = "Generate random number"
        '
        'ShowExportFormToolStripMenuItem1
        '
        Me.ShowExportFormToolStripMenuItem1.Name = "ShowExportFormToolStripMenuItem1"
        Me.ShowExportFormToolStripMenuItem1.Size = New System.Drawing.Size(331, 6)
        '
        'menu_sef
        '
        Me.menu_sef.Image = My.Resources.Resources.export1
        Me.menu_sef.Name = "menu_sef"
        Me.menu_sef.Size = New System.Drawing.Size(334, 30)
        Me.menu_sef.Text = "Show Export Form"
        '
        'SearchToolStripMenuItem1
        '
        Me.SearchToolStripMenuItem1.Name = "SearchToolStripMenuItem1"
        Me.SearchToolStripMenuItem1.Size = New System.Drawing.Size(331, 6)
        '
        'menu_add
        '
        Me.menu_add.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_add.Image = My.Resources.Resources.add
        Me.menu_add.Name = "menu_add"
        Me.menu_add.Size = New System.Drawing.Size(334, 30)
        Me.menu_add.Text = "Add"
        '
        'menu_cnl
        '
        Me.menu_cnl.Image = My.Resources.Resources.cnl_128
        Me.menu_cnl.Name = "menu_cnl"
        Me.menu_cnl.Size = New System.Drawing.Size(334, 30)
        Me.menu_cnl.Text = "Create numbers list"
        '
        'menu_delete
        '
        Me.menu_delete.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_delete.Image = My.Resources.Resources.delete
        Me.menu_delete.Name = "menu_delete"
        Me.menu_delete.Size = New System.Drawing.Size(334, 30)
        Me.menu_delete.Text = "Delete"
        '
        'menu_search
        '
        Me.menu_search.Image = My.Resources.Resources.search
        Me.menu_search.Name = "menu_search"
        Me.menu_search.Size = New System.Drawing.Size(334, 30)
        Me.menu_search.Text = "Search"
        '
        'menu_clear
        '
        Me.menu_clear.Image = My.Resources.Resources.Clear_list
        Me.menu_clear.Name = "menu_clear"
        Me.menu_clear.Size = New System.Drawing.Size(334, 30)
        Me.menu_clear.Text = "Clear List"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(331, 6)
        '
        'menu_setting
        '
        Me.menu_setting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_s_languege, Me.menu_s_lef, Me.menu_s_mm})
        Me.menu_setting.Image = My.Resources.Resources.setting_64_symbol
        Me.menu_setting.Name = "menu_setting"
        Me.menu_setting.Size = New System.Drawing.Size(334, 30)
        Me.menu_setting.Text = "Setting"
        '
        'menu_s_languege
        '
        Me.menu_s_languege.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_s_l_cbox})
        Me.menu_s_languege.Image = My.Resources.Resources.Untitled
        Me.menu_s_languege.Name = "menu_s_languege"
        Me.menu_s_languege.Size = New System.Drawing.Size(220, 30)
        Me.menu_s_languege.Text = "Languege"
        '
        'menu_s_l_cbox
        '
        Me.menu_s_l_cbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.menu_s_l_cbox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.menu_s_l_cbox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_s_l_cbox.Name = "menu_s_l_cbox"
        Me.menu_s_l_cbox.Size = New System.Drawing.Size(100, 33)
        '
        'menu_s_lef
        '
        Me.menu_s_lef.Name = "menu_s_lef"
        Me.menu_s_lef.Size = New System.Drawing.Size(220, 30)
        Me.menu_s_lef.Text = "Edit import list"
        '
        'menu_s_mm
        '
        Me.menu_s_mm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_s_mm_min, Me.menu_s_mm_max})
        Me.menu_s_mm.Name = "menu_s_mm"
        Me.menu_s_mm.Size = New System.Drawing.Size(220, 30)
        Me.menu_s_mm.Text = "Min - Max"
        '
        'menu_s_mm_min
        '
        Me.menu_s_mm_min.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.menu_s_mm_min.Name = "menu_s_mm_min"
        Me.menu_s_mm_min.Size = New System.Drawing.Size(100, 29)
        '
        'menu_s_mm_max
        '
        Me.menu_s_mm_max.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.menu_s_mm_max.Name = "menu_s_mm_max"
        Me.menu_s_mm_max.Size = New System.Drawing.Size(100, 29)
        '
        'menu_help
        '
        Me.menu_help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_h_help, Me.menu_l_about})
        Me.menu_help.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_help.Image = My.Resources.Resources.help
        Me.menu_help.Name = "menu_help"
        Me.menu_help.Size = New System.Drawing.Size(334, 30)
        Me.menu_help.Text = "Help"
        '
        'menu_h_help
        '
        Me.menu_h_help.Name = "menu_h_help"
        Me.menu_h_help.Size = New System.Drawing.Size(149, 30)
        Me.menu_h_help.Text = "Help"
        '
        'menu_l_about
        '
        Me.menu_l_about.Name = "menu_l_about"
        Me.menu_l_about.Size = New System.Drawing.Size(149, 30)
        Me.menu_l_about.Text = "About"
        '
        'menu_close_app
        '
        Me.menu_close_app.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu_close_app.Image = My.Resources.Resources.close_app_64_3
        Me.menu_close_app.Name = "menu_close_app"
        Me.menu_close_app.Size = New System.Drawing.Size(334, 30)
        Me.menu_close_app.Text = "Close Application"
        '
        'l_c
        '
        Me.l_c.AutoSize = True
        Me.l_c.BackColor = System.Drawing.Color.WhiteSmoke
        Me.l_c.Dock = System.Windows.Forms.DockStyle.Right
        Me.l_c.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_c.Location = New System.Drawing.Point(381, 31)
        Me.l_c.Name = "l_c"
        Me.l_c.Size = New System.Drawing.Size(0, 20)
        Me.l_c.TabIndex = 10
        '
        'Import_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 561)
        Me.Controls.Add(Me.l_c)
        Me.Controls.Add(Me.menustrip)
        Me.Controls.Add(Me.dg1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.menustrip
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Import_form"
        Me.Text = "Random Groups Maker"
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Cmenu_tools.ResumeLayout(False)
        Me.menustrip.ResumeLayout(False)
        Me.menustrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dg1 As DataGridView
    Friend WithEvents Cmenu_tools As ContextMenuStrip
    Friend WithEvents cmenu_delete As ToolStripMenuItem
    Friend WithEvents cmenu_grg As ToolStripMenuItem
    Friend WithEvents cmenu_add As ToolStripMenuItem
    Friend WithEvents cmenu_help As ToolStripMenuItem
    Friend WithEvents cmenu_h_help As ToolStripMenuItem
    Friend WithEvents cmenu_h_about As ToolStripMenuItem
    Friend WithEvents cmenu_if As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents cmenu_count_group As ToolStripMenuItem
    Friend WithEvents cmenu_cg_cbox As ToolStripComboBox
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents cmenu_sef As ToolStripMenuItem
    Friend WithEvents cmenu_close_app As ToolStripMenuItem
    Friend WithEvents cmenu_search As ToolStripMenuItem
    Friend WithEvents menustrip As MenuStrip
    Friend WithEvents menu_tools As ToolStripMenuItem
    Friend WithEvents menu_if As ToolStripMenuItem
    Friend WithEvents menu_count_group As ToolStripMenuItem
    Friend WithEvents menu_cg_cbox As ToolStripComboBox
    Friend WithEvents menu_grg As ToolStripMenuItem
    Friend WithEvents ShowExportFormToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents menu_sef As ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents menu_search As ToolStripMenuItem
    Friend WithEvents menu_delete As ToolStripMenuItem
    Friend WithEvents menu_add As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents menu_help As ToolStripMenuItem
    Friend WithEvents menu_close_app As ToolStripMenuItem
    Friend WithEvents menu_h_help As ToolStripMenuItem
    Friend WithEvents menu_l_about As ToolStripMenuItem
    Friend WithEvents cmenu_clear As ToolStripMenuItem
    Friend WithEvents menu_clear As ToolStripMenuItem
    Friend WithEvents menu_pick_random As ToolStripMenuItem
    Friend WithEvents cmenu_pick_random As ToolStripMenuItem
    Friend WithEvents l_c As Label
    Friend WithEvents menu_grn As ToolStripMenuItem
    Friend WithEvents cmenu_grn As ToolStripMenuItem
    Friend WithEvents menu_setting As ToolStripMenuItem
    Friend WithEvents menu_s_mm As ToolStripMenuItem
    Friend WithEvents menu_s_mm_min As ToolStripTextBox
    Friend WithEvents menu_s_mm_max As ToolStripTextBox
    Friend WithEvents menu_s_languege As ToolStripMenuItem
    Friend WithEvents menu_s_l_cbox As ToolStripComboBox
    Friend WithEvents menu_s_lef As ToolStripMenuItem
    Friend WithEvents cmenu_setting As ToolStripMenuItem
    Friend WithEvents cmenu_s_languege As ToolStripMenuItem
    Friend WithEvents cmenu_s_l_cbox As ToolStripComboBox
    Friend WithEvents cmenu_s_lef As ToolStripMenuItem
    Friend WithEvents cmenu_s_mm As ToolStripMenuItem
    Friend WithEvents cmenu_s_mm_min As ToolStripTextBox
    Friend WithEvents cmenu_s_mm_max As ToolStripTextBox
    Friend WithEvents Help_rgm As HelpProvider
    Friend WithEvents menu_cnl As ToolStripMenuItem
    Friend WithEvents cmenu_cnl As ToolStripMenuItem
    Friend WithEvents menu_grm As ToolStripMenuItem
    Friend WithEvents Cmenu_grm As ToolStripMenuItem
End Class
