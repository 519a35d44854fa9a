<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pinpict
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
        Me.lv_kaarten = New System.Windows.Forms.ListView()
        Me.SuspendLayout()
        '
        'lv_kaarten
        '
        Me.lv_kaarten.HideSelection = False
        Me.lv_kaarten.Location = New System.Drawing.Point(1, 1)
        Me.lv_kaarten.MultiSelect = False
        Me.lv_kaarten.Name = "lv_kaarten"
        Me.lv_kaarten.Size = New System.Drawing.Size(572, 407)
        Me.lv_kaarten.TabIndex = 0
        Me.lv_kaarten.UseCompatibleStateImageBehavior = False
        '
        'Pinpict
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(574, 409)
        Me.Controls.Add(Me.lv_kaarten)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pinpict"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Card Image"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lv_kaarten As System.Windows.Forms.ListView
End Class
