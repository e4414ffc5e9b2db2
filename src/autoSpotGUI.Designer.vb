<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class autoSpotGUI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(autoSpotGUI))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.outCodeBox = New System.Windows.Forms.TextBox()
        Me.textureBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fuzzBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ballNumsBox = New System.Windows.Forms.TextBox()
        Me.goButton = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.minSizeBox = New System.Windows.Forms.TextBox()
        Me.maxSizeBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.totNumBox = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MainMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveCodeToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreditsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.colorTextBox = New System.Windows.Forms.TextBox()
        Me.resetButt = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Color:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Texture:"
        '
        'outCodeBox
        '
        Me.outCodeBox.Location = New System.Drawing.Point(12, 117)
        Me.outCodeBox.Multiline = True
        Me.outCodeBox.Name = "outCodeBox"
        Me.outCodeBox.ReadOnly = True
        Me.outCodeBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.outCodeBox.Size = New System.Drawing.Size(559, 198)
        Me.outCodeBox.TabIndex = 2
        '
        'textureBox
        '
        Me.textureBox.Location = New System.Drawing.Point(203, 48)
        Me.textureBox.Name = "textureBox"
        Me.textureBox.Size = New System.Drawing.Size(31, 20)
        Me.textureBox.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(200, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Fuzz:"
        '
        'fuzzBox
        '
        Me.fuzzBox.Location = New System.Drawing.Point(201, 91)
        Me.fuzzBox.Name = "fuzzBox"
        Me.fuzzBox.Size = New System.Drawing.Size(31, 20)
        Me.fuzzBox.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(280, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(180, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Ball Numbers, Separated by Spaces:"
        '
        'ballNumsBox
        '
        Me.ballNumsBox.Location = New System.Drawing.Point(261, 48)
        Me.ballNumsBox.Multiline = True
        Me.ballNumsBox.Name = "ballNumsBox"
        Me.ballNumsBox.Size = New System.Drawing.Size(222, 63)
        Me.ballNumsBox.TabIndex = 8
        '
        'goButton
        '
        Me.goButton.Location = New System.Drawing.Point(489, 48)
        Me.goButton.Name = "goButton"
        Me.goButton.Size = New System.Drawing.Size(82, 21)
        Me.goButton.TabIndex = 9
        Me.goButton.Text = "GENERATE"
        Me.goButton.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(124, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Min Size:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(124, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Max Size:"
        '
        'minSizeBox
        '
        Me.minSizeBox.Location = New System.Drawing.Point(136, 48)
        Me.minSizeBox.Name = "minSizeBox"
        Me.minSizeBox.Size = New System.Drawing.Size(29, 20)
        Me.minSizeBox.TabIndex = 12
        '
        'maxSizeBox
        '
        Me.maxSizeBox.Location = New System.Drawing.Point(136, 91)
        Me.maxSizeBox.Name = "maxSizeBox"
        Me.maxSizeBox.Size = New System.Drawing.Size(29, 20)
        Me.maxSizeBox.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Number of Paintballs:"
        '
        'totNumBox
        '
        Me.totNumBox.Location = New System.Drawing.Point(22, 49)
        Me.totNumBox.Name = "totNumBox"
        Me.totNumBox.Size = New System.Drawing.Size(80, 20)
        Me.totNumBox.TabIndex = 15
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenuToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(583, 24)
        Me.MenuStrip1.TabIndex = 16
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MainMenuToolStripMenuItem
        '
        Me.MainMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveCodeToFileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MainMenuToolStripMenuItem.Name = "MainMenuToolStripMenuItem"
        Me.MainMenuToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.MainMenuToolStripMenuItem.Text = "Main Menu"
        '
        'SaveCodeToFileToolStripMenuItem
        '
        Me.SaveCodeToFileToolStripMenuItem.Name = "SaveCodeToFileToolStripMenuItem"
        Me.SaveCodeToFileToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SaveCodeToFileToolStripMenuItem.Text = "Save Code to File..."
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContactInfoToolStripMenuItem, Me.CreditsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ContactInfoToolStripMenuItem
        '
        Me.ContactInfoToolStripMenuItem.Name = "ContactInfoToolStripMenuItem"
        Me.ContactInfoToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ContactInfoToolStripMenuItem.Text = "Contact Info"
        '
        'CreditsToolStripMenuItem
        '
        Me.CreditsToolStripMenuItem.Name = "CreditsToolStripMenuItem"
        Me.CreditsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.CreditsToolStripMenuItem.Text = "Credits"
        '
        'colorTextBox
        '
        Me.colorTextBox.Location = New System.Drawing.Point(44, 91)
        Me.colorTextBox.Name = "colorTextBox"
        Me.colorTextBox.Size = New System.Drawing.Size(33, 20)
        Me.colorTextBox.TabIndex = 17
        '
        'resetButt
        '
        Me.resetButt.Location = New System.Drawing.Point(502, 75)
        Me.resetButt.Name = "resetButt"
        Me.resetButt.Size = New System.Drawing.Size(57, 23)
        Me.resetButt.TabIndex = 18
        Me.resetButt.Text = "RESET"
        Me.resetButt.UseVisualStyleBackColor = True
        '
        'autoSpotGUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(583, 327)
        Me.Controls.Add(Me.resetButt)
        Me.Controls.Add(Me.colorTextBox)
        Me.Controls.Add(Me.totNumBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.maxSizeBox)
        Me.Controls.Add(Me.minSizeBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.goButton)
        Me.Controls.Add(Me.ballNumsBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.fuzzBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.textureBox)
        Me.Controls.Add(Me.outCodeBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "autoSpotGUI"
        Me.Text = "Brariria Bytes' Spot Generator v 1.2"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents outCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents textureBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fuzzBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ballNumsBox As System.Windows.Forms.TextBox
    Friend WithEvents goButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents minSizeBox As System.Windows.Forms.TextBox
    Friend WithEvents maxSizeBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents totNumBox As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MainMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveCodeToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents resetButt As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
