<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form5))
        Me.Command12 = New System.Windows.Forms.Button()
        Me.Command16 = New System.Windows.Forms.Button()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command4_1 = New System.Windows.Forms.Button()
        Me.Command4_0 = New System.Windows.Forms.Button()
        Me.RichText2 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PastePToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RichText1 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command12
        '
        Me.Command12.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command12.Location = New System.Drawing.Point(711, 3)
        Me.Command12.Name = "Command12"
        Me.Command12.Size = New System.Drawing.Size(34, 29)
        Me.Command12.TabIndex = 21
        Me.Command12.Text = "Q"
        Me.Command12.UseVisualStyleBackColor = True
        '
        'Command16
        '
        Me.Command16.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command16.Location = New System.Drawing.Point(428, 3)
        Me.Command16.Name = "Command16"
        Me.Command16.Size = New System.Drawing.Size(72, 29)
        Me.Command16.TabIndex = 20
        Me.Command16.Text = "Copy"
        Me.Command16.UseVisualStyleBackColor = True
        '
        'Command7
        '
        Me.Command7.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command7.Location = New System.Drawing.Point(282, 3)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(72, 29)
        Me.Command7.TabIndex = 19
        Me.Command7.Text = "6"
        Me.Command7.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command3.Location = New System.Drawing.Point(208, 3)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(72, 29)
        Me.Command3.TabIndex = 18
        Me.Command3.Text = "hi"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Command5
        '
        Me.Command5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.Location = New System.Drawing.Point(355, 3)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(72, 29)
        Me.Command5.TabIndex = 17
        Me.Command5.Text = "Reverse"
        Me.Command5.UseVisualStyleBackColor = True
        '
        'Command1
        '
        Me.Command1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.Location = New System.Drawing.Point(135, 3)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(72, 29)
        Me.Command1.TabIndex = 16
        Me.Command1.Text = "Exec"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.Location = New System.Drawing.Point(62, 3)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(72, 29)
        Me.Command2.TabIndex = 15
        Me.Command2.Text = "Return"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command4_1
        '
        Me.Command4_1.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command4_1.Location = New System.Drawing.Point(31, 3)
        Me.Command4_1.Name = "Command4_1"
        Me.Command4_1.Size = New System.Drawing.Size(30, 29)
        Me.Command4_1.TabIndex = 14
        Me.Command4_1.Text = "s"
        Me.Command4_1.UseVisualStyleBackColor = True
        '
        'Command4_0
        '
        Me.Command4_0.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command4_0.Location = New System.Drawing.Point(0, 3)
        Me.Command4_0.Name = "Command4_0"
        Me.Command4_0.Size = New System.Drawing.Size(30, 29)
        Me.Command4_0.TabIndex = 13
        Me.Command4_0.Text = "r"
        Me.Command4_0.UseVisualStyleBackColor = True
        '
        'RichText2
        '
        Me.RichText2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichText2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichText2.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichText2.Location = New System.Drawing.Point(-1, 221)
        Me.RichText2.Name = "RichText2"
        Me.RichText2.Size = New System.Drawing.Size(746, 199)
        Me.RichText2.TabIndex = 12
        Me.RichText2.Text = ""
        Me.RichText2.WordWrap = False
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
        'RichText1
        '
        Me.RichText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RichText1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RichText1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichText1.Location = New System.Drawing.Point(0, 35)
        Me.RichText1.Name = "RichText1"
        Me.RichText1.Size = New System.Drawing.Size(746, 183)
        Me.RichText1.TabIndex = 11
        Me.RichText1.Text = ""
        Me.RichText1.WordWrap = False
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 432)
        Me.Controls.Add(Me.Command12)
        Me.Controls.Add(Me.Command16)
        Me.Controls.Add(Me.Command7)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command4_1)
        Me.Controls.Add(Me.Command4_0)
        Me.Controls.Add(Me.RichText2)
        Me.Controls.Add(Me.RichText1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form5"
        Me.Text = "Edit Replace"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Command12 As System.Windows.Forms.Button
    Friend WithEvents Command16 As System.Windows.Forms.Button
    Friend WithEvents Command7 As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Command5 As System.Windows.Forms.Button
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command4_1 As System.Windows.Forms.Button
    Friend WithEvents Command4_0 As System.Windows.Forms.Button
    Friend WithEvents RichText2 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichText1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PastePToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
