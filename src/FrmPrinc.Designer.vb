<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrinc
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmdValidCode = New System.Windows.Forms.Button()
        Me.CtlSelectColor4 = New Mastermind.CtlSelectColor()
        Me.CtlSelectColor3 = New Mastermind.CtlSelectColor()
        Me.CtlSelectColor2 = New Mastermind.CtlSelectColor()
        Me.CtlSelectColor1 = New Mastermind.CtlSelectColor()
        Me.PanResult = New System.Windows.Forms.FlowLayoutPanel()
        Me.MnuFichierNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptPropositions = New System.Windows.Forms.ToolStripMenuItem()
        Me.GPPropositions = New System.Windows.Forms.GroupBox()
        Me.PanPropositions = New System.Windows.Forms.FlowLayoutPanel()
        Dim GroupBox1 As System.Windows.Forms.GroupBox
        Dim GroupBox2 As System.Windows.Forms.GroupBox
        Dim MenuStrip1 As System.Windows.Forms.MenuStrip
        Dim MnuFichier As System.Windows.Forms.ToolStripMenuItem
        Dim OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Dim Panel1 As System.Windows.Forms.Panel
        Dim Panel2 As System.Windows.Forms.Panel
        GroupBox1 = New System.Windows.Forms.GroupBox()
        GroupBox2 = New System.Windows.Forms.GroupBox()
        MenuStrip1 = New System.Windows.Forms.MenuStrip()
        MnuFichier = New System.Windows.Forms.ToolStripMenuItem()
        OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Panel1 = New System.Windows.Forms.Panel()
        Panel2 = New System.Windows.Forms.Panel()
        GroupBox1.SuspendLayout()
        Panel2.SuspendLayout()
        GroupBox2.SuspendLayout()
        Panel1.SuspendLayout()
        MenuStrip1.SuspendLayout()
        Me.GPPropositions.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.CmdValidCode)
        GroupBox1.Controls.Add(Panel2)
        GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        GroupBox1.Location = New System.Drawing.Point(0, 0)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(75, 170)
        GroupBox1.TabIndex = 1
        GroupBox1.TabStop = False
        GroupBox1.Text = "Code"
        '
        'CmdValidCode
        '
        Me.CmdValidCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CmdValidCode.Location = New System.Drawing.Point(3, 145)
        Me.CmdValidCode.Name = "CmdValidCode"
        Me.CmdValidCode.Size = New System.Drawing.Size(69, 22)
        Me.CmdValidCode.TabIndex = 5
        Me.CmdValidCode.Text = "&Valider"
        Me.CmdValidCode.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Panel2.Controls.Add(Me.CtlSelectColor4)
        Panel2.Controls.Add(Me.CtlSelectColor3)
        Panel2.Controls.Add(Me.CtlSelectColor2)
        Panel2.Controls.Add(Me.CtlSelectColor1)
        Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(3, 16)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(69, 129)
        Panel2.TabIndex = 4
        '
        'CtlSelectColor4
        '
        Me.CtlSelectColor4.Dock = System.Windows.Forms.DockStyle.Left
        Me.CtlSelectColor4.Location = New System.Drawing.Point(48, 0)
        Me.CtlSelectColor4.MaximumSize = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor4.MinimumSize = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor4.Name = "CtlSelectColor4"
        Me.CtlSelectColor4.Selected = Mastermind.MdlFriend.EColor.Aucune
        Me.CtlSelectColor4.Size = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor4.TabIndex = 0
        '
        'CtlSelectColor3
        '
        Me.CtlSelectColor3.Dock = System.Windows.Forms.DockStyle.Left
        Me.CtlSelectColor3.Location = New System.Drawing.Point(32, 0)
        Me.CtlSelectColor3.MaximumSize = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor3.MinimumSize = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor3.Name = "CtlSelectColor3"
        Me.CtlSelectColor3.Selected = Mastermind.MdlFriend.EColor.Aucune
        Me.CtlSelectColor3.Size = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor3.TabIndex = 3
        '
        'CtlSelectColor2
        '
        Me.CtlSelectColor2.Dock = System.Windows.Forms.DockStyle.Left
        Me.CtlSelectColor2.Location = New System.Drawing.Point(16, 0)
        Me.CtlSelectColor2.MaximumSize = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor2.MinimumSize = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor2.Name = "CtlSelectColor2"
        Me.CtlSelectColor2.Selected = Mastermind.MdlFriend.EColor.Aucune
        Me.CtlSelectColor2.Size = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor2.TabIndex = 1
        '
        'CtlSelectColor1
        '
        Me.CtlSelectColor1.Dock = System.Windows.Forms.DockStyle.Left
        Me.CtlSelectColor1.Location = New System.Drawing.Point(0, 0)
        Me.CtlSelectColor1.MaximumSize = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor1.MinimumSize = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor1.Name = "CtlSelectColor1"
        Me.CtlSelectColor1.Selected = Mastermind.MdlFriend.EColor.Aucune
        Me.CtlSelectColor1.Size = New System.Drawing.Size(16, 128)
        Me.CtlSelectColor1.TabIndex = 2
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.PanResult)
        GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        GroupBox2.Location = New System.Drawing.Point(75, 0)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(492, 170)
        GroupBox2.TabIndex = 2
        GroupBox2.TabStop = False
        GroupBox2.Text = "Résultats"
        '
        'PanResult
        '
        Me.PanResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanResult.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.PanResult.Location = New System.Drawing.Point(3, 16)
        Me.PanResult.Name = "PanResult"
        Me.PanResult.Size = New System.Drawing.Size(486, 151)
        Me.PanResult.TabIndex = 0
        '
        'Panel1
        '
        Panel1.Controls.Add(GroupBox2)
        Panel1.Controls.Add(GroupBox1)
        Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(0, 24)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(567, 170)
        Panel1.TabIndex = 4
        '
        'MenuStrip1
        '
        MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {MnuFichier, OptionsToolStripMenuItem})
        MenuStrip1.Location = New System.Drawing.Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Size = New System.Drawing.Size(567, 24)
        MenuStrip1.TabIndex = 0
        MenuStrip1.Text = "MenuStrip1"
        '
        'MnuFichier
        '
        MnuFichier.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFichierNew})
        MnuFichier.Name = "MnuFichier"
        MnuFichier.Size = New System.Drawing.Size(50, 20)
        MnuFichier.Text = "&Fichier"
        '
        'MnuFichierNew
        '
        Me.MnuFichierNew.Name = "MnuFichierNew"
        Me.MnuFichierNew.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.MnuFichierNew.Size = New System.Drawing.Size(167, 22)
        Me.MnuFichierNew.Text = "&Nouvelle partie"
        '
        'OptionsToolStripMenuItem
        '
        OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuOptPropositions})
        OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        OptionsToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        OptionsToolStripMenuItem.Text = "&Options"
        '
        'MnuOptPropositions
        '
        Me.MnuOptPropositions.Checked = True
        Me.MnuOptPropositions.CheckOnClick = True
        Me.MnuOptPropositions.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MnuOptPropositions.Name = "MnuOptPropositions"
        Me.MnuOptPropositions.Size = New System.Drawing.Size(134, 22)
        Me.MnuOptPropositions.Text = "&Propositions"
        '
        'GPPropositions
        '
        Me.GPPropositions.Controls.Add(Me.PanPropositions)
        Me.GPPropositions.Dock = System.Windows.Forms.DockStyle.Top
        Me.GPPropositions.Location = New System.Drawing.Point(0, 194)
        Me.GPPropositions.Name = "GPPropositions"
        Me.GPPropositions.Size = New System.Drawing.Size(567, 117)
        Me.GPPropositions.TabIndex = 3
        Me.GPPropositions.TabStop = False
        Me.GPPropositions.Text = "Propositions"
        '
        'PanPropositions
        '
        Me.PanPropositions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanPropositions.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.PanPropositions.Location = New System.Drawing.Point(3, 16)
        Me.PanPropositions.Name = "PanPropositions"
        Me.PanPropositions.Size = New System.Drawing.Size(561, 98)
        Me.PanPropositions.TabIndex = 0
        '
        'FrmPrinc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 311)
        Me.Controls.Add(Me.GPPropositions)
        Me.Controls.Add(Panel1)
        Me.Controls.Add(MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FrmPrinc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mastermind by Jean Martin (http://jeux.example)"
        GroupBox1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        Me.GPPropositions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents CtlSelectColor4 As Mastermind.CtlSelectColor
    Private WithEvents CtlSelectColor3 As Mastermind.CtlSelectColor
    Private WithEvents CtlSelectColor2 As Mastermind.CtlSelectColor
    Private WithEvents CtlSelectColor1 As Mastermind.CtlSelectColor
    Private WithEvents CmdValidCode As System.Windows.Forms.Button
    Friend WithEvents PanResult As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents MnuFichierNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanPropositions As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents MnuOptPropositions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GPPropositions As System.Windows.Forms.GroupBox

End Class
