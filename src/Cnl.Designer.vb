<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Cnl
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.l1 = New System.Windows.Forms.Label()
        Me.l2 = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.rb_c = New System.Windows.Forms.RadioButton()
        Me.rb_new = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        't1
        '
        Me.t1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.t1.Location = New System.Drawing.Point(77, 23)
        Me.t1.Margin = New System.Windows.Forms.Padding(4)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(99, 30)
        Me.t1.TabIndex = 7
        '
        't2
        '
        Me.t2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.t2.Location = New System.Drawing.Point(239, 23)
        Me.t2.Margin = New System.Windows.Forms.Padding(4)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(104, 30)
        Me.t2.TabIndex = 8
        '
        'l1
        '
        Me.l1.AutoSize = True
        Me.l1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.l1.Location = New System.Drawing.Point(13, 31)
        Me.l1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(27, 25)
        Me.l1.TabIndex = 9
        Me.l1.Text = "l1"
        '
        'l2
        '
        Me.l2.AutoSize = True
        Me.l2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.l2.Location = New System.Drawing.Point(195, 31)
        Me.l2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.l2.Name = "l2"
        Me.l2.Size = New System.Drawing.Size(27, 25)
        Me.l2.TabIndex = 10
        Me.l2.Text = "l2"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(76, 81)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(100, 41)
        Me.OK_Button.TabIndex = 11
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(239, 81)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(104, 41)
        Me.Cancel_Button.TabIndex = 12
        Me.Cancel_Button.Text = "Cancel"
        '
        'rb_c
        '
        Me.rb_c.AutoSize = True
        Me.rb_c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.rb_c.Location = New System.Drawing.Point(76, 150)
        Me.rb_c.Name = "rb_c"
        Me.rb_c.Size = New System.Drawing.Size(233, 28)
        Me.rb_c.TabIndex = 13
        Me.rb_c.TabStop = True
        Me.rb_c.Text = "Add to current import list"
        Me.rb_c.UseVisualStyleBackColor = True
        '
        'rb_new
        '
        Me.rb_new.AutoSize = True
        Me.rb_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.rb_new.Location = New System.Drawing.Point(76, 184)
        Me.rb_new.Name = "rb_new"
        Me.rb_new.Size = New System.Drawing.Size(153, 28)
        Me.rb_new.TabIndex = 14
        Me.rb_new.TabStop = True
        Me.rb_new.Text = "Create new list"
        Me.rb_new.UseVisualStyleBackColor = True
        '
        'Cnl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 221)
        Me.Controls.Add(Me.rb_new)
        Me.Controls.Add(Me.rb_c)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.l2)
        Me.Controls.Add(Me.l1)
        Me.Controls.Add(Me.t2)
        Me.Controls.Add(Me.t1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cnl"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Create numbers list"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t1 As TextBox
    Friend WithEvents t2 As TextBox
    Friend WithEvents l1 As Label
    Friend WithEvents l2 As Label
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents rb_c As RadioButton
    Friend WithEvents rb_new As RadioButton
End Class
