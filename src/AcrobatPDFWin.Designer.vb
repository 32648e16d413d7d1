<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AcrobatPDFWin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AcrobatPDFWin))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.AxAcroPDF1 = New AxAcroPDFLib.AxAcroPDF()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PlayListsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviousInPlayListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextInPlayListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SongListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu05ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayListEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BookListEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(5, 34)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(50, 22)
        Me.TextBox1.TabIndex = 5
        '
        'AxAcroPDF1
        '
        Me.AxAcroPDF1.Enabled = True
        Me.AxAcroPDF1.Location = New System.Drawing.Point(0, 24)
        Me.AxAcroPDF1.Name = "AxAcroPDF1"
        Me.AxAcroPDF1.OcxState = CType(resources.GetObject("AxAcroPDF1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAcroPDF1.Size = New System.Drawing.Size(1030, 420)
        Me.AxAcroPDF1.TabIndex = 2
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayListsToolStripMenuItem, Me.PreviousInPlayListToolStripMenuItem, Me.NextInPlayListToolStripMenuItem, Me.SongListToolStripMenuItem, Me.FileListToolStripMenuItem, Me.Menu05ToolStripMenuItem, Me.PlayListEditorToolStripMenuItem, Me.BookListEditorToolStripMenuItem, Me.CommandToolStripMenuItem, Me.CloseProgramToolStripMenuItem, Me.MessageToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1040, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PlayListsToolStripMenuItem
        '
        Me.PlayListsToolStripMenuItem.Name = "PlayListsToolStripMenuItem"
        Me.PlayListsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.PlayListsToolStripMenuItem.Size = New System.Drawing.Size(120, 20)
        Me.PlayListsToolStripMenuItem.Text = "00 Play Lists on/off"
        '
        'PreviousInPlayListToolStripMenuItem
        '
        Me.PreviousInPlayListToolStripMenuItem.Name = "PreviousInPlayListToolStripMenuItem"
        Me.PreviousInPlayListToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.PreviousInPlayListToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.PreviousInPlayListToolStripMenuItem.Text = "01 Previous"
        '
        'NextInPlayListToolStripMenuItem
        '
        Me.NextInPlayListToolStripMenuItem.Name = "NextInPlayListToolStripMenuItem"
        Me.NextInPlayListToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.NextInPlayListToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.NextInPlayListToolStripMenuItem.Text = "02 Next"
        '
        'SongListToolStripMenuItem
        '
        Me.SongListToolStripMenuItem.Name = "SongListToolStripMenuItem"
        Me.SongListToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.SongListToolStripMenuItem.Size = New System.Drawing.Size(120, 20)
        Me.SongListToolStripMenuItem.Text = "03 Song List on/off"
        '
        'FileListToolStripMenuItem
        '
        Me.FileListToolStripMenuItem.Name = "FileListToolStripMenuItem"
        Me.FileListToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.FileListToolStripMenuItem.Size = New System.Drawing.Size(99, 20)
        Me.FileListToolStripMenuItem.Text = "04 File System"
        '
        'Menu05ToolStripMenuItem
        '
        Me.Menu05ToolStripMenuItem.Name = "Menu05ToolStripMenuItem"
        Me.Menu05ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.Menu05ToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.Menu05ToolStripMenuItem.Text = "05 All Lists"
        '
        'PlayListEditorToolStripMenuItem
        '
        Me.PlayListEditorToolStripMenuItem.Name = "PlayListEditorToolStripMenuItem"
        Me.PlayListEditorToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.PlayListEditorToolStripMenuItem.Size = New System.Drawing.Size(116, 20)
        Me.PlayListEditorToolStripMenuItem.Text = "06 Play List Editor"
        '
        'BookListEditorToolStripMenuItem
        '
        Me.BookListEditorToolStripMenuItem.Name = "BookListEditorToolStripMenuItem"
        Me.BookListEditorToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.BookListEditorToolStripMenuItem.Size = New System.Drawing.Size(125, 20)
        Me.BookListEditorToolStripMenuItem.Text = "07 Sheet List Editor"
        '
        'CommandToolStripMenuItem
        '
        Me.CommandToolStripMenuItem.Name = "CommandToolStripMenuItem"
        Me.CommandToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.CommandToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.CommandToolStripMenuItem.Text = "08 Commands"
        '
        'CloseProgramToolStripMenuItem
        '
        Me.CloseProgramToolStripMenuItem.Name = "CloseProgramToolStripMenuItem"
        Me.CloseProgramToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.CloseProgramToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.CloseProgramToolStripMenuItem.Text = "09 Exit"
        '
        'MessageToolStripMenuItem
        '
        Me.MessageToolStripMenuItem.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MessageToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageToolStripMenuItem.Name = "MessageToolStripMenuItem"
        Me.MessageToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.MessageToolStripMenuItem.Text = "User Notes"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(895, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(145, 430)
        Me.Panel1.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 15)
        Me.Label2.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(145, 430)
        Me.Panel2.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'AcrobatPDFWin
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 15)
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(1040, 454)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxAcroPDF1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(624, 300)
        Me.Name = "AcrobatPDFWin"
        Me.Text = "Music Book Viewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents AxAcroPDF1 As AxAcroPDFLib.AxAcroPDF
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PlayListsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviousInPlayListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextInPlayListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SongListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu05ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayListEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookListEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommandToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
