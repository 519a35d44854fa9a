<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pinguard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pinguard))
        Me.btn_pin = New System.Windows.Forms.Button()
        Me.lv_kaarten = New System.Windows.Forms.ListView()
        Me.Cardname = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnu_file = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LijnToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.ChangePassWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_view = New System.Windows.Forms.ToolStripMenuItem()
        Me.PinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_pin
        '
        Me.btn_pin.Location = New System.Drawing.Point(601, 462)
        Me.btn_pin.Name = "btn_pin"
        Me.btn_pin.Size = New System.Drawing.Size(101, 71)
        Me.btn_pin.TabIndex = 0
        Me.btn_pin.Text = "&PIN"
        Me.btn_pin.UseVisualStyleBackColor = True
        '
        'lv_kaarten
        '
        Me.lv_kaarten.AutoArrange = False
        Me.lv_kaarten.HideSelection = False
        Me.lv_kaarten.Location = New System.Drawing.Point(1, 32)
        Me.lv_kaarten.MultiSelect = False
        Me.lv_kaarten.Name = "lv_kaarten"
        Me.lv_kaarten.Size = New System.Drawing.Size(734, 407)
        Me.lv_kaarten.TabIndex = 2
        Me.lv_kaarten.TileSize = New System.Drawing.Size(20, 20)
        Me.lv_kaarten.UseCompatibleStateImageBehavior = False
        Me.lv_kaarten.View = System.Windows.Forms.View.Details
        '
        'Cardname
        '
        Me.Cardname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cardname.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cardname.Location = New System.Drawing.Point(12, 480)
        Me.Cardname.Name = "Cardname"
        Me.Cardname.Size = New System.Drawing.Size(418, 32)
        Me.Cardname.TabIndex = 3
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_file, Me.mnu_edit, Me.mnu_view, Me.mnu_help})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(734, 33)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnu_file
        '
        Me.mnu_file.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCardToolStripMenuItem, Me.RemoveCardToolStripMenuItem, Me.LijnToolStripMenuItem, Me.ChangePassWordToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.mnu_file.Name = "mnu_file"
        Me.mnu_file.Size = New System.Drawing.Size(50, 29)
        Me.mnu_file.Text = "&File"
        '
        'NewCardToolStripMenuItem
        '
        Me.NewCardToolStripMenuItem.Name = "NewCardToolStripMenuItem"
        Me.NewCardToolStripMenuItem.Size = New System.Drawing.Size(194, 30)
        Me.NewCardToolStripMenuItem.Text = "&New Card"
        '
        'RemoveCardToolStripMenuItem
        '
        Me.RemoveCardToolStripMenuItem.Name = "RemoveCardToolStripMenuItem"
        Me.RemoveCardToolStripMenuItem.Size = New System.Drawing.Size(194, 30)
        Me.RemoveCardToolStripMenuItem.Text = "&Remove Card"
        '
        'LijnToolStripMenuItem
        '
        Me.LijnToolStripMenuItem.Name = "LijnToolStripMenuItem"
        Me.LijnToolStripMenuItem.Size = New System.Drawing.Size(191, 6)
        '
        'ChangePassWordToolStripMenuItem
        '
        Me.ChangePassWordToolStripMenuItem.Name = "ChangePassWordToolStripMenuItem"
        Me.ChangePassWordToolStripMenuItem.Size = New System.Drawing.Size(194, 30)
        Me.ChangePassWordToolStripMenuItem.Text = "&Set PassWord"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(191, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(194, 30)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'mnu_edit
        '
        Me.mnu_edit.Name = "mnu_edit"
        Me.mnu_edit.Size = New System.Drawing.Size(54, 29)
        Me.mnu_edit.Text = "&Edit"
        '
        'mnu_view
        '
        Me.mnu_view.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PinToolStripMenuItem})
        Me.mnu_view.Name = "mnu_view"
        Me.mnu_view.Size = New System.Drawing.Size(61, 29)
        Me.mnu_view.Text = "&View"
        '
        'PinToolStripMenuItem
        '
        Me.PinToolStripMenuItem.Name = "PinToolStripMenuItem"
        Me.PinToolStripMenuItem.Size = New System.Drawing.Size(108, 30)
        Me.PinToolStripMenuItem.Text = "Pin"
        '
        'mnu_help
        '
        Me.mnu_help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineHelpToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.mnu_help.Name = "mnu_help"
        Me.mnu_help.Size = New System.Drawing.Size(61, 29)
        Me.mnu_help.Text = "&Help"
        '
        'OnlineHelpToolStripMenuItem
        '
        Me.OnlineHelpToolStripMenuItem.Name = "OnlineHelpToolStripMenuItem"
        Me.OnlineHelpToolStripMenuItem.Size = New System.Drawing.Size(177, 30)
        Me.OnlineHelpToolStripMenuItem.Text = "&Online Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(177, 30)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'Pinguard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 571)
        Me.Controls.Add(Me.Cardname)
        Me.Controls.Add(Me.lv_kaarten)
        Me.Controls.Add(Me.btn_pin)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Pinguard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PinGuard 2.0"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_pin As System.Windows.Forms.Button
    Friend WithEvents lv_kaarten As System.Windows.Forms.ListView
    Friend WithEvents Cardname As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnu_file As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_view As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LijnToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ChangePassWordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
