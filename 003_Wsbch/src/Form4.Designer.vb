<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.RichText1 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PastePToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command10_0 = New System.Windows.Forms.Button()
        Me.Command10_1 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command13 = New System.Windows.Forms.Button()
        Me.Command15 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Command16 = New System.Windows.Forms.Button()
        Me.Command8 = New System.Windows.Forms.Button()
        Me.Command11 = New System.Windows.Forms.Button()
        Me.Command18 = New System.Windows.Forms.Button()
        Me.Command14 = New System.Windows.Forms.Button()
        Me.Command9 = New System.Windows.Forms.Button()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Command17 = New System.Windows.Forms.Button()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Text2_1 = New System.Windows.Forms.TextBox()
        Me.Text2_0 = New System.Windows.Forms.TextBox()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Command12 = New System.Windows.Forms.Button()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.RichText2 = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RichText1
        '
        Me.RichText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichText1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichText1.EnableAutoDragDrop = True
        Me.RichText1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichText1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.RichText1.Location = New System.Drawing.Point(1, 58)
        Me.RichText1.Name = "RichText1"
        Me.RichText1.Size = New System.Drawing.Size(630, 706)
        Me.RichText1.TabIndex = 0
        Me.RichText1.Text = ""
        Me.RichText1.WordWrap = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyCToolStripMenuItem, Me.PastePToolStripMenuItem, Me.CutTToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(152, 70)
        '
        'CopyCToolStripMenuItem
        '
        Me.CopyCToolStripMenuItem.Name = "CopyCToolStripMenuItem"
        Me.CopyCToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyCToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CopyCToolStripMenuItem.Text = "Copy"
        '
        'PastePToolStripMenuItem
        '
        Me.PastePToolStripMenuItem.Name = "PastePToolStripMenuItem"
        Me.PastePToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PastePToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.PastePToolStripMenuItem.Text = "Paste"
        '
        'CutTToolStripMenuItem
        '
        Me.CutTToolStripMenuItem.Name = "CutTToolStripMenuItem"
        Me.CutTToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.CutTToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CutTToolStripMenuItem.Text = "Cut"
        '
        'Command2
        '
        Me.Command2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.Location = New System.Drawing.Point(0, 1)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(72, 29)
        Me.Command2.TabIndex = 5
        Me.Command2.Text = "Return"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command10_0
        '
        Me.Command10_0.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command10_0.Location = New System.Drawing.Point(74, 1)
        Me.Command10_0.Name = "Command10_0"
        Me.Command10_0.Size = New System.Drawing.Size(30, 29)
        Me.Command10_0.TabIndex = 9
        Me.Command10_0.Text = "6"
        Me.Command10_0.UseVisualStyleBackColor = True
        '
        'Command10_1
        '
        Me.Command10_1.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command10_1.Location = New System.Drawing.Point(106, 1)
        Me.Command10_1.Name = "Command10_1"
        Me.Command10_1.Size = New System.Drawing.Size(30, 29)
        Me.Command10_1.TabIndex = 10
        Me.Command10_1.Text = "5"
        Me.Command10_1.UseVisualStyleBackColor = True
        '
        'Command1
        '
        Me.Command1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.Location = New System.Drawing.Point(139, 1)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(72, 29)
        Me.Command1.TabIndex = 11
        Me.Command1.Text = "Save"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Command5
        '
        Me.Command5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.Location = New System.Drawing.Point(213, 1)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(72, 29)
        Me.Command5.TabIndex = 12
        Me.Command5.Text = "Rename"
        Me.Command5.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.Location = New System.Drawing.Point(287, 1)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(72, 29)
        Me.Command3.TabIndex = 13
        Me.Command3.Text = "Undo"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Command13
        '
        Me.Command13.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command13.Location = New System.Drawing.Point(392, 1)
        Me.Command13.Name = "Command13"
        Me.Command13.Size = New System.Drawing.Size(72, 29)
        Me.Command13.TabIndex = 14
        Me.Command13.Text = "Delete"
        Me.Command13.UseVisualStyleBackColor = True
        '
        'Command15
        '
        Me.Command15.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command15.Location = New System.Drawing.Point(361, 1)
        Me.Command15.Name = "Command15"
        Me.Command15.Size = New System.Drawing.Size(30, 29)
        Me.Command15.TabIndex = 15
        Me.Command15.Text = "Q"
        Me.Command15.UseVisualStyleBackColor = True
        '
        'Command4
        '
        Me.Command4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.Location = New System.Drawing.Point(463, 1)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(72, 29)
        Me.Command4.TabIndex = 16
        Me.Command4.Text = "Full"
        Me.Command4.UseVisualStyleBackColor = True
        '
        'Command16
        '
        Me.Command16.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command16.Location = New System.Drawing.Point(535, 1)
        Me.Command16.Name = "Command16"
        Me.Command16.Size = New System.Drawing.Size(72, 29)
        Me.Command16.TabIndex = 17
        Me.Command16.Text = "Copy"
        Me.Command16.UseVisualStyleBackColor = True
        '
        'Command8
        '
        Me.Command8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command8.Location = New System.Drawing.Point(607, 1)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(72, 29)
        Me.Command8.TabIndex = 18
        Me.Command8.Text = "Print"
        Me.Command8.UseVisualStyleBackColor = True
        '
        'Command11
        '
        Me.Command11.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command11.Location = New System.Drawing.Point(679, 1)
        Me.Command11.Name = "Command11"
        Me.Command11.Size = New System.Drawing.Size(72, 29)
        Me.Command11.TabIndex = 19
        Me.Command11.Text = "Replace"
        Me.Command11.UseVisualStyleBackColor = True
        '
        'Command18
        '
        Me.Command18.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command18.Location = New System.Drawing.Point(751, 1)
        Me.Command18.Name = "Command18"
        Me.Command18.Size = New System.Drawing.Size(72, 29)
        Me.Command18.TabIndex = 20
        Me.Command18.Text = "2B_Space"
        Me.Command18.UseVisualStyleBackColor = True
        '
        'Command14
        '
        Me.Command14.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command14.Location = New System.Drawing.Point(751, 30)
        Me.Command14.Name = "Command14"
        Me.Command14.Size = New System.Drawing.Size(72, 29)
        Me.Command14.TabIndex = 21
        Me.Command14.Text = "Tab/Space"
        Me.Command14.UseVisualStyleBackColor = True
        '
        'Command9
        '
        Me.Command9.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command9.Location = New System.Drawing.Point(718, 30)
        Me.Command9.Name = "Command9"
        Me.Command9.Size = New System.Drawing.Size(30, 29)
        Me.Command9.TabIndex = 22
        Me.Command9.Text = "1"
        Me.Command9.UseVisualStyleBackColor = True
        '
        'Command6
        '
        Me.Command6.Font = New System.Drawing.Font("Webdings", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command6.Location = New System.Drawing.Point(0, 30)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(30, 29)
        Me.Command6.TabIndex = 23
        Me.Command6.Text = "6"
        Me.Command6.UseVisualStyleBackColor = True
        '
        'Command17
        '
        Me.Command17.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command17.Location = New System.Drawing.Point(33, 30)
        Me.Command17.Name = "Command17"
        Me.Command17.Size = New System.Drawing.Size(30, 29)
        Me.Command17.TabIndex = 24
        Me.Command17.Text = "D"
        Me.Command17.UseVisualStyleBackColor = True
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.Text1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text1.Location = New System.Drawing.Point(136, 1)
        Me.Text1.Multiline = True
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(225, 31)
        Me.Text1.TabIndex = 25
        '
        'Text2_1
        '
        Me.Text2_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.Text2_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text2_1.Location = New System.Drawing.Point(589, 33)
        Me.Text2_1.Name = "Text2_1"
        Me.Text2_1.Size = New System.Drawing.Size(129, 22)
        Me.Text2_1.TabIndex = 26
        '
        'Text2_0
        '
        Me.Text2_0.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Text2_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text2_0.Location = New System.Drawing.Point(66, 33)
        Me.Text2_0.Name = "Text2_0"
        Me.Text2_0.Size = New System.Drawing.Size(525, 22)
        Me.Text2_0.TabIndex = 27
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.White
        Me.Text3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.Location = New System.Drawing.Point(824, 2)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(43, 26)
        Me.Text3.TabIndex = 28
        Me.Text3.Text = "0"
        '
        'Combo1
        '
        Me.Combo1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.FormattingEnabled = True
        Me.Combo1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6"})
        Me.Combo1.Location = New System.Drawing.Point(825, 30)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(33, 27)
        Me.Combo1.TabIndex = 29
        Me.Combo1.Text = "3"
        '
        'Command12
        '
        Me.Command12.Font = New System.Drawing.Font("Wingdings 3", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command12.Location = New System.Drawing.Point(284, 60)
        Me.Command12.Name = "Command12"
        Me.Command12.Visible = False
        Me.Command12.Size = New System.Drawing.Size(34, 26)
        Me.Command12.TabIndex = 268
        Me.Command12.Text = "Q"
        Me.Command12.UseVisualStyleBackColor = True
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Command7.Image = My.Resources.Resources.new_pro32
        Me.Command7.Location = New System.Drawing.Point(247, 59)
        Me.Command7.Name = "Command7"
        Me.Command7.Visible = False
        Me.Command7.Size = New System.Drawing.Size(34, 24)
        Me.Command7.TabIndex = 1393
        Me.Command7.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Drive1
        '
        Me.Drive1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Drive1.FormattingEnabled = True
        Me.Drive1.Location = New System.Drawing.Point(0, 61)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Visible = False
        Me.Drive1.Size = New System.Drawing.Size(248, 21)
        Me.Drive1.TabIndex = 1394
        '
        'Dir1
        '
        Me.Dir1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Dir1.FormattingEnabled = True
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(0, 83)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Visible = False
        Me.Dir1.Size = New System.Drawing.Size(318, 649)
        Me.Dir1.TabIndex = 1395
        '
        'RichText2
        '
        Me.RichText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichText2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichText2.EnableAutoDragDrop = True
        Me.RichText2.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichText2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.RichText2.Location = New System.Drawing.Point(631, 58)
        Me.RichText2.Name = "RichText2"
        Me.RichText2.ReadOnly = True
        Me.RichText2.Size = New System.Drawing.Size(282, 706)
        Me.RichText2.TabIndex = 1396
        Me.RichText2.Text = ""
        Me.RichText2.WordWrap = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(871, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 15)
        Me.Label1.TabIndex = 1397
        Me.Label1.Text = "Help"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"wsb", "wsf", "wsr"})
        Me.ComboBox1.Location = New System.Drawing.Point(864, 30)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(48, 27)
        Me.ComboBox1.TabIndex = 1398
        Me.ComboBox1.Text = "wsb"
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(913, 766)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RichText2)
        Me.Controls.Add(Me.Dir1)
        Me.Controls.Add(Me.Drive1)
        Me.Controls.Add(Me.Command7)
        Me.Controls.Add(Me.Command12)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Text2_0)
        Me.Controls.Add(Me.Text2_1)
        Me.Controls.Add(Me.Command17)
        Me.Controls.Add(Me.Command6)
        Me.Controls.Add(Me.Command9)
        Me.Controls.Add(Me.Command14)
        Me.Controls.Add(Me.Command18)
        Me.Controls.Add(Me.Command11)
        Me.Controls.Add(Me.Command8)
        Me.Controls.Add(Me.Command16)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command15)
        Me.Controls.Add(Me.Command13)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command10_1)
        Me.Controls.Add(Me.Command10_0)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.RichText1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Form4"
        Me.Text = "Edit"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichText1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command10_0 As System.Windows.Forms.Button
    Friend WithEvents Command10_1 As System.Windows.Forms.Button
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command5 As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Command13 As System.Windows.Forms.Button
    Friend WithEvents Command15 As System.Windows.Forms.Button
    Friend WithEvents Command4 As System.Windows.Forms.Button
    Friend WithEvents Command16 As System.Windows.Forms.Button
    Friend WithEvents Command8 As System.Windows.Forms.Button
    Friend WithEvents Command11 As System.Windows.Forms.Button
    Friend WithEvents Command18 As System.Windows.Forms.Button
    Friend WithEvents Command14 As System.Windows.Forms.Button
    Friend WithEvents Command9 As System.Windows.Forms.Button
    Friend WithEvents Command6 As System.Windows.Forms.Button
    Friend WithEvents Command17 As System.Windows.Forms.Button
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_0 As System.Windows.Forms.TextBox
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Command12 As System.Windows.Forms.Button
    Friend WithEvents Command7 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PastePToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RichText2 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
End Class
