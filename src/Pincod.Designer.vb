<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pincod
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
        Me.Cardname = New System.Windows.Forms.TextBox()
        Me.pincode = New System.Windows.Forms.TextBox()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Cardname
        '
        Me.Cardname.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cardname.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cardname.Location = New System.Drawing.Point(2, 12)
        Me.Cardname.Name = "Cardname"
        Me.Cardname.ReadOnly = True
        Me.Cardname.Size = New System.Drawing.Size(418, 25)
        Me.Cardname.TabIndex = 4
        Me.Cardname.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pincode
        '
        Me.pincode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pincode.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pincode.Location = New System.Drawing.Point(147, 85)
        Me.pincode.Name = "pincode"
        Me.pincode.ReadOnly = True
        Me.pincode.Size = New System.Drawing.Size(129, 30)
        Me.pincode.TabIndex = 5
        Me.pincode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(173, 177)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(77, 41)
        Me.btn_ok.TabIndex = 1
        Me.btn_ok.Text = "&Ok"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Pincod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 244)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.pincode)
        Me.Controls.Add(Me.Cardname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pincod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pincode"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cardname As System.Windows.Forms.TextBox
    Friend WithEvents pincode As System.Windows.Forms.TextBox
    Friend WithEvents btn_ok As System.Windows.Forms.Button
End Class
