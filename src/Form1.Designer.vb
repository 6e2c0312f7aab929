<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dostup = New Button()
        StatText = New TextBox()
        MenuS = New MenuStrip()
        FileToolStripMenuItem = New ToolStripMenuItem()
        ExitToolStripMenuItem = New ToolStripMenuItem()
        HelpToolStripMenuItem = New ToolStripMenuItem()
        AboutToolStripMenuItem = New ToolStripMenuItem()
        MenuS.SuspendLayout()
        SuspendLayout()
        ' 
        ' Dostup
        ' 
        Dostup.Dock = DockStyle.Top
        Dostup.FlatStyle = FlatStyle.Flat
        Dostup.Location = New Point(0, 28)
        Dostup.Name = "Dostup"
        Dostup.Size = New Size(332, 29)
        Dostup.TabIndex = 0
        Dostup.Text = "Button1"
        Dostup.UseVisualStyleBackColor = True
        ' 
        ' StatText
        ' 
        StatText.BorderStyle = BorderStyle.FixedSingle
        StatText.Dock = DockStyle.Bottom
        StatText.Location = New Point(0, 63)
        StatText.Multiline = True
        StatText.Name = "StatText"
        StatText.ReadOnly = True
        StatText.ScrollBars = ScrollBars.Vertical
        StatText.Size = New Size(332, 90)
        StatText.TabIndex = 1
        ' 
        ' MenuS
        ' 
        MenuS.ImageScalingSize = New Size(20, 20)
        MenuS.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem, HelpToolStripMenuItem})
        MenuS.Location = New Point(0, 0)
        MenuS.Name = "MenuS"
        MenuS.Size = New Size(332, 28)
        MenuS.TabIndex = 2
        MenuS.Text = "MenuStrip1"
        ' 
        ' FileToolStripMenuItem
        ' 
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ExitToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New Size(46, 24)
        FileToolStripMenuItem.Text = "File"
        ' 
        ' ExitToolStripMenuItem
        ' 
        ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        ExitToolStripMenuItem.Size = New Size(224, 26)
        ExitToolStripMenuItem.Text = "Exit"
        ' 
        ' HelpToolStripMenuItem
        ' 
        HelpToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {AboutToolStripMenuItem})
        HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        HelpToolStripMenuItem.Size = New Size(55, 24)
        HelpToolStripMenuItem.Text = "Help"
        ' 
        ' AboutToolStripMenuItem
        ' 
        AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        AboutToolStripMenuItem.Size = New Size(224, 26)
        AboutToolStripMenuItem.Text = "About"
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(8F, 20F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(332, 153)
        Controls.Add(StatText)
        Controls.Add(Dostup)
        Controls.Add(MenuS)
        FormBorderStyle = FormBorderStyle.FixedSingle
        HelpButton = True
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MainMenuStrip = MenuS
        MaximizeBox = False
        MaximumSize = New Size(350, 200)
        MinimumSize = New Size(350, 200)
        Name = "Form1"
        Text = "Form1"
        MenuS.ResumeLayout(False)
        MenuS.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Dostup As Button
    Friend WithEvents StatText As TextBox
    Friend WithEvents MenuS As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem

End Class
