<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutBox))
        Me.l_a_lincens = New System.Windows.Forms.Label()
        Me.l_a_copyright = New System.Windows.Forms.Label()
        Me.l_a_program = New System.Windows.Forms.Label()
        Me.l_a_version = New System.Windows.Forms.Label()
        Me.l_license = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.l_a_contact = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'l_a_lincens
        '
        Me.l_a_lincens.AutoSize = True
        Me.l_a_lincens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_a_lincens.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_a_lincens.Location = New System.Drawing.Point(15, 224)
        Me.l_a_lincens.Name = "l_a_lincens"
        Me.l_a_lincens.Size = New System.Drawing.Size(584, 122)
        Me.l_a_lincens.TabIndex = 0
        Me.l_a_lincens.Text = resources.GetString("l_a_lincens.Text")
        '
        'l_a_copyright
        '
        Me.l_a_copyright.AutoSize = True
        Me.l_a_copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_a_copyright.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.l_a_copyright.Location = New System.Drawing.Point(9, 362)
        Me.l_a_copyright.Name = "l_a_copyright"
        Me.l_a_copyright.Size = New System.Drawing.Size(294, 20)
        Me.l_a_copyright.TabIndex = 1
        Me.l_a_copyright.Text = " Copyright ©  2020 by Jane Doe"
        Me.l_a_copyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l_a_program
        '
        Me.l_a_program.AutoSize = True
        Me.l_a_program.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l_a_program.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_a_program.Location = New System.Drawing.Point(15, 37)
        Me.l_a_program.Name = "l_a_program"
        Me.l_a_program.Size = New System.Drawing.Size(341, 22)
        Me.l_a_program.TabIndex = 2
        Me.l_a_program.Text = "This application creates randomized groups."
        '
        'l_a_version
        '
        Me.l_a_version.AutoSize = True
        Me.l_a_version.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_a_version.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.l_a_version.Location = New System.Drawing.Point(499, 396)
        Me.l_a_version.Name = "l_a_version"
        Me.l_a_version.Size = New System.Drawing.Size(125, 20)
        Me.l_a_version.TabIndex = 3
        Me.l_a_version.Text = "Version: 1.3.0"
        '
        'l_license
        '
        Me.l_license.AutoSize = True
        Me.l_license.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_license.ForeColor = System.Drawing.Color.DodgerBlue
        Me.l_license.Location = New System.Drawing.Point(15, 194)
        Me.l_license.Name = "l_license"
        Me.l_license.Size = New System.Drawing.Size(75, 20)
        Me.l_license.TabIndex = 4
        Me.l_license.Text = "License"
        Me.l_license.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.Location = New System.Drawing.Point(15, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "About"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l_a_contact
        '
        Me.l_a_contact.AutoSize = True
        Me.l_a_contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_a_contact.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.l_a_contact.Location = New System.Drawing.Point(15, 396)
        Me.l_a_contact.Name = "l_a_contact"
        Me.l_a_contact.Size = New System.Drawing.Size(204, 20)
        Me.l_a_contact.TabIndex = 6
        Me.l_a_contact.Text = "rgm.support@vendor.example"
        Me.l_a_contact.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label1.Location = New System.Drawing.Point(15, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Privacy policy"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(409, 60)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "This application does not collect or transmit personal " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "information to other part " &
    "or external services. But the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "user can transfer data to Excel or Text" &
    " file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'AboutBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 431)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.l_a_contact)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.l_license)
        Me.Controls.Add(Me.l_a_version)
        Me.Controls.Add(Me.l_a_program)
        Me.Controls.Add(Me.l_a_copyright)
        Me.Controls.Add(Me.l_a_lincens)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.Padding = New System.Windows.Forms.Padding(12, 11, 12, 11)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AboutBox"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents l_a_lincens As Label
    Friend WithEvents l_a_copyright As Label
    Friend WithEvents l_a_program As Label
    Friend WithEvents l_a_version As Label
    Friend WithEvents l_license As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents l_a_contact As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
End Class
