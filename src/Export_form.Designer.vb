<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Export_form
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Export_form))
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.Cmenu_export = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmenu_e_et = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_e_et_excel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_e_et_txt = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_e_nrg = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_e_sif = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_e_search = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_e_close_form = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmenu_e_grm = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Cmenu_export.SuspendLayout()
        Me.SuspendLayout()
        '
        'dg2
        '
        Me.dg2.AllowUserToAddRows = False
        Me.dg2.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dg2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dg2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dg2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.ContextMenuStrip = Me.Cmenu_export
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.DefaultCellStyle = DataGridViewCellStyle3
        Me.dg2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dg2.Location = New System.Drawing.Point(0, 0)
        Me.dg2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dg2.MultiSelect = False
        Me.dg2.Name = "dg2"
        Me.dg2.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dg2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.dg2.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dg2.Size = New System.Drawing.Size(793, 562)
        Me.dg2.TabIndex = 9
        '
        'Cmenu_export
        '
        Me.Cmenu_export.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Cmenu_export.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenu_e_et, Me.cmenu_e_nrg, Me.cmenu_e_grm, Me.cmenu_e_sif, Me.cmenu_e_search, Me.cmenu_e_close_form})
        Me.Cmenu_export.Name = "Cmenu3"
        Me.Cmenu_export.Size = New System.Drawing.Size(329, 224)
        '
        'cmenu_e_et
        '
        Me.cmenu_e_et.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmenu_e_et_excel, Me.cmenu_e_et_txt})
        Me.cmenu_e_et.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_e_et.Image = My.Resources.Resources.export_form
        Me.cmenu_e_et.Name = "cmenu_e_et"
        Me.cmenu_e_et.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_e_et.Text = "Export to ..."
        '
        'cmenu_e_et_excel
        '
        Me.cmenu_e_et_excel.Name = "cmenu_e_et_excel"
        Me.cmenu_e_et_excel.Size = New System.Drawing.Size(141, 30)
        Me.cmenu_e_et_excel.Text = "Excel"
        '
        'cmenu_e_et_txt
        '
        Me.cmenu_e_et_txt.Name = "cmenu_e_et_txt"
        Me.cmenu_e_et_txt.Size = New System.Drawing.Size(141, 30)
        Me.cmenu_e_et_txt.Text = "Txt"
        '
        'cmenu_e_nrg
        '
        Me.cmenu_e_nrg.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_e_nrg.Image = My.Resources.Resources.thunder
        Me.cmenu_e_nrg.Name = "cmenu_e_nrg"
        Me.cmenu_e_nrg.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_e_nrg.Text = "New Random Group"
        '
        'cmenu_e_sif
        '
        Me.cmenu_e_sif.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_e_sif.Image = My.Resources.Resources.import_form
        Me.cmenu_e_sif.Name = "cmenu_e_sif"
        Me.cmenu_e_sif.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_e_sif.Text = "Show Import Form"
        '
        'cmenu_e_search
        '
        Me.cmenu_e_search.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_e_search.Image = My.Resources.Resources.search
        Me.cmenu_e_search.Name = "cmenu_e_search"
        Me.cmenu_e_search.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_e_search.Text = "Search (CTR+S)"
        '
        'cmenu_e_close_form
        '
        Me.cmenu_e_close_form.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_e_close_form.Image = My.Resources.Resources.book_bookmark_icon
        Me.cmenu_e_close_form.Name = "cmenu_e_close_form"
        Me.cmenu_e_close_form.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_e_close_form.Text = "Close Form"
        '
        'cmenu_e_grm
        '
        Me.cmenu_e_grm.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmenu_e_grm.Image = My.Resources.Resources.thunder_brown
        Me.cmenu_e_grm.Name = "cmenu_e_grm"
        Me.cmenu_e_grm.Size = New System.Drawing.Size(328, 32)
        Me.cmenu_e_grm.Text = "Generate random members"
        '
        'Export_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(793, 562)
        Me.Controls.Add(Me.dg2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Export_form"
        Me.Text = "Export Form"
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Cmenu_export.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dg2 As DataGridView
    Friend WithEvents Cmenu_export As ContextMenuStrip
    Friend WithEvents cmenu_e_et As ToolStripMenuItem
    Friend WithEvents cmenu_e_nrg As ToolStripMenuItem
    Friend WithEvents cmenu_e_sif As ToolStripMenuItem
    Friend WithEvents cmenu_e_search As ToolStripMenuItem
    Friend WithEvents cmenu_e_close_form As ToolStripMenuItem
    Friend WithEvents cmenu_e_et_excel As ToolStripMenuItem
    Friend WithEvents cmenu_e_et_txt As ToolStripMenuItem
    Friend WithEvents cmenu_e_grm As ToolStripMenuItem
End Class
