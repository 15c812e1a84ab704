<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Grn_form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Grn_form))
        Me.l_range = New System.Windows.Forms.Label()
        Me.l_msg3 = New System.Windows.Forms.Label()
        Me.l_msg2 = New System.Windows.Forms.Label()
        Me.l_msg1 = New System.Windows.Forms.Label()
        Me.l_des = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'l_range
        '
        Me.l_range.AutoSize = True
        Me.l_range.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.l_range.ForeColor = System.Drawing.Color.Maroon
        Me.l_range.Location = New System.Drawing.Point(222, 21)
        Me.l_range.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.l_range.Name = "l_range"
        Me.l_range.Size = New System.Drawing.Size(50, 20)
        Me.l_range.TabIndex = 9
        Me.l_range.Text = "range"
        '
        'l_msg3
        '
        Me.l_msg3.AutoSize = True
        Me.l_msg3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_msg3.Location = New System.Drawing.Point(12, 91)
        Me.l_msg3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.l_msg3.Name = "l_msg3"
        Me.l_msg3.Size = New System.Drawing.Size(45, 18)
        Me.l_msg3.TabIndex = 8
        Me.l_msg3.Text = "msg3"
        '
        'l_msg2
        '
        Me.l_msg2.AutoSize = True
        Me.l_msg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_msg2.Location = New System.Drawing.Point(12, 62)
        Me.l_msg2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.l_msg2.Name = "l_msg2"
        Me.l_msg2.Size = New System.Drawing.Size(45, 18)
        Me.l_msg2.TabIndex = 7
        Me.l_msg2.Text = "msg2"
        '
        'l_msg1
        '
        Me.l_msg1.AutoSize = True
        Me.l_msg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.l_msg1.Location = New System.Drawing.Point(117, 18)
        Me.l_msg1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.l_msg1.Name = "l_msg1"
        Me.l_msg1.Size = New System.Drawing.Size(56, 24)
        Me.l_msg1.TabIndex = 6
        Me.l_msg1.Text = "msg1"
        '
        'l_des
        '
        Me.l_des.AutoSize = True
        Me.l_des.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.l_des.ForeColor = System.Drawing.Color.Maroon
        Me.l_des.Location = New System.Drawing.Point(11, 18)
        Me.l_des.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.l_des.Name = "l_des"
        Me.l_des.Size = New System.Drawing.Size(35, 20)
        Me.l_des.TabIndex = 5
        Me.l_des.Text = "des"
        '
        'Grn_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 122)
        Me.Controls.Add(Me.l_range)
        Me.Controls.Add(Me.l_msg3)
        Me.Controls.Add(Me.l_msg2)
        Me.Controls.Add(Me.l_msg1)
        Me.Controls.Add(Me.l_des)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "grn_form"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents l_range As Label
    Friend WithEvents l_msg3 As Label
    Friend WithEvents l_msg2 As Label
    Friend WithEvents l_msg1 As Label
    Friend WithEvents l_des As Label

End Class
