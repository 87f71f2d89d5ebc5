<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form6))
        Me.Command5 = New System.Windows.Forms.Button()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.SuspendLayout()
        '
        'Command5
        '
        Me.Command5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.Location = New System.Drawing.Point(429, 2)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(72, 29)
        Me.Command5.TabIndex = 20
        Me.Command5.Text = "Delete"
        Me.Command5.UseVisualStyleBackColor = True
        '
        'Command6
        '
        Me.Command6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command6.Location = New System.Drawing.Point(354, 2)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(72, 29)
        Me.Command6.TabIndex = 19
        Me.Command6.Text = "Exec"
        Me.Command6.UseVisualStyleBackColor = True
        '
        'Command1
        '
        Me.Command1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.Location = New System.Drawing.Point(1, 2)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(72, 29)
        Me.Command1.TabIndex = 18
        Me.Command1.Text = "Return"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'Command2
        '
        Me.Command2.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command2.Location = New System.Drawing.Point(320, 3)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(34, 29)
        Me.Command2.TabIndex = 22
        Me.Command2.Text = "Q"
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.Font = New System.Drawing.Font("Wingdings 3", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command3.Location = New System.Drawing.Point(501, 2)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(60, 29)
        Me.Command3.TabIndex = 23
        Me.Command3.Text = ","
        Me.Command3.UseVisualStyleBackColor = True
        '
        'Command4
        '
        Me.Command4.Font = New System.Drawing.Font("Marlett", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Command4.Location = New System.Drawing.Point(563, 3)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(60, 29)
        Me.Command4.TabIndex = 24
        Me.Command4.Text = "7"
        Me.Command4.UseVisualStyleBackColor = True
        '
        'Drive1
        '
        Me.Drive1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Drive1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Drive1.FormattingEnabled = True
        Me.Drive1.Location = New System.Drawing.Point(74, 5)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(244, 23)
        Me.Drive1.TabIndex = 268
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.List1.FormattingEnabled = True
        Me.List1.ItemHeight = 12
        Me.List1.Location = New System.Drawing.Point(355, 29)
        Me.List1.Name = "List1"
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.List1.Size = New System.Drawing.Size(268, 712)
        Me.List1.TabIndex = 270
        '
        'Dir1
        '
        Me.Dir1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Dir1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Dir1.FormattingEnabled = True
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(1, 29)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(352, 715)
        Me.Dir1.TabIndex = 271
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 750)
        Me.Controls.Add(Me.Dir1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Drive1)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command5)
        Me.Controls.Add(Me.Command6)
        Me.Controls.Add(Me.Command1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form6"
        Me.Text = "Path Search"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Command5 As System.Windows.Forms.Button
    Friend WithEvents Command6 As System.Windows.Forms.Button
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents Command4 As System.Windows.Forms.Button
    Friend WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
End Class
