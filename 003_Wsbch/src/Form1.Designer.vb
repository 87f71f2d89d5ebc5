<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.File1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Option1_0 = New System.Windows.Forms.RadioButton()
        Me.Option1_1 = New System.Windows.Forms.RadioButton()
        Me.Option1_2 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Option2_0 = New System.Windows.Forms.RadioButton()
        Me.Option2_1 = New System.Windows.Forms.RadioButton()
        Me.Option2_2 = New System.Windows.Forms.RadioButton()
        Me.Option2_3 = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Option6_0 = New System.Windows.Forms.RadioButton()
        Me.Option6_1 = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Option5_0 = New System.Windows.Forms.RadioButton()
        Me.Option5_1 = New System.Windows.Forms.RadioButton()
        Me.Option5_2 = New System.Windows.Forms.RadioButton()
        Me.Option5_3 = New System.Windows.Forms.RadioButton()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Exe = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Check4_0 = New System.Windows.Forms.CheckBox()
        Me.Sb_0 = New System.Windows.Forms.TextBox()
        Me.Check4_1 = New System.Windows.Forms.CheckBox()
        Me.Sb_1 = New System.Windows.Forms.TextBox()
        Me.Check4_2 = New System.Windows.Forms.CheckBox()
        Me.Sb_2 = New System.Windows.Forms.TextBox()
        Me.Text1_0 = New System.Windows.Forms.TextBox()
        Me.Text1_1 = New System.Windows.Forms.TextBox()
        Me.Text1_2 = New System.Windows.Forms.TextBox()
        Me.Text1_3 = New System.Windows.Forms.TextBox()
        Me.Text2_0 = New System.Windows.Forms.TextBox()
        Me.Text2_1 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Option3_0 = New System.Windows.Forms.RadioButton()
        Me.Option3_1 = New System.Windows.Forms.RadioButton()
        Me.Option3_2 = New System.Windows.Forms.RadioButton()
        Me.Option3_3 = New System.Windows.Forms.RadioButton()
        Me.Option3_4 = New System.Windows.Forms.RadioButton()
        Me.Option3_5 = New System.Windows.Forms.RadioButton()
        Me.Option3_6 = New System.Windows.Forms.RadioButton()
        Me.Option3_7 = New System.Windows.Forms.RadioButton()
        Me.Option3_8 = New System.Windows.Forms.RadioButton()
        Me.Option3_9 = New System.Windows.Forms.RadioButton()
        Me.Option3_10 = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Drive1
        '
        Me.Drive1.Location = New System.Drawing.Point(8, 8)
        Me.Drive1.Size = New System.Drawing.Size(200, 21)
        Me.Drive1.Name = "Drive1"
        '
        'Dir1
        '
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(8, 34)
        Me.Dir1.Size = New System.Drawing.Size(200, 150)
        Me.Dir1.Name = "Dir1"
        '
        'File1
        '
        Me.File1.IntegralHeight = False
        Me.File1.Location = New System.Drawing.Point(212, 8)
        Me.File1.Size = New System.Drawing.Size(180, 176)
        Me.File1.Name = "File1"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(400, 8)
        Me.Panel1.Size = New System.Drawing.Size(180, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Controls.Add(Me.Option1_0)
        Me.Panel1.Controls.Add(Me.Option1_1)
        Me.Panel1.Controls.Add(Me.Option1_2)
        '
        'Option1_0
        '
        Me.Option1_0.Location = New System.Drawing.Point(0, 2)
        Me.Option1_0.Size = New System.Drawing.Size(56, 20)
        Me.Option1_0.Text = "0"
        Me.Option1_0.Checked = True
        Me.Option1_0.Name = "Option1_0"
        '
        'Option1_1
        '
        Me.Option1_1.Location = New System.Drawing.Point(60, 2)
        Me.Option1_1.Size = New System.Drawing.Size(56, 20)
        Me.Option1_1.Text = "1"
        Me.Option1_1.Name = "Option1_1"
        '
        'Option1_2
        '
        Me.Option1_2.Location = New System.Drawing.Point(120, 2)
        Me.Option1_2.Size = New System.Drawing.Size(56, 20)
        Me.Option1_2.Text = "2"
        Me.Option1_2.Name = "Option1_2"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(400, 36)
        Me.Panel2.Size = New System.Drawing.Size(240, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Controls.Add(Me.Option2_0)
        Me.Panel2.Controls.Add(Me.Option2_1)
        Me.Panel2.Controls.Add(Me.Option2_2)
        Me.Panel2.Controls.Add(Me.Option2_3)
        '
        'Option2_0
        '
        Me.Option2_0.Location = New System.Drawing.Point(0, 2)
        Me.Option2_0.Size = New System.Drawing.Size(56, 20)
        Me.Option2_0.Text = "0"
        Me.Option2_0.Checked = True
        Me.Option2_0.Name = "Option2_0"
        '
        'Option2_1
        '
        Me.Option2_1.Location = New System.Drawing.Point(60, 2)
        Me.Option2_1.Size = New System.Drawing.Size(56, 20)
        Me.Option2_1.Text = "1"
        Me.Option2_1.Name = "Option2_1"
        '
        'Option2_2
        '
        Me.Option2_2.Location = New System.Drawing.Point(120, 2)
        Me.Option2_2.Size = New System.Drawing.Size(56, 20)
        Me.Option2_2.Text = "2"
        Me.Option2_2.Name = "Option2_2"
        '
        'Option2_3
        '
        Me.Option2_3.Location = New System.Drawing.Point(180, 2)
        Me.Option2_3.Size = New System.Drawing.Size(56, 20)
        Me.Option2_3.Text = "3"
        Me.Option2_3.Name = "Option2_3"
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(400, 64)
        Me.Panel6.Size = New System.Drawing.Size(160, 24)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Controls.Add(Me.Option6_0)
        Me.Panel6.Controls.Add(Me.Option6_1)
        '
        'Option6_0
        '
        Me.Option6_0.Location = New System.Drawing.Point(0, 2)
        Me.Option6_0.Size = New System.Drawing.Size(76, 20)
        Me.Option6_0.Text = "日本語"
        Me.Option6_0.Checked = True
        Me.Option6_0.Name = "Option6_0"
        '
        'Option6_1
        '
        Me.Option6_1.Location = New System.Drawing.Point(80, 2)
        Me.Option6_1.Size = New System.Drawing.Size(76, 20)
        Me.Option6_1.Text = "English"
        Me.Option6_1.Name = "Option6_1"
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(400, 92)
        Me.Panel5.Size = New System.Drawing.Size(320, 24)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Controls.Add(Me.Option5_0)
        Me.Panel5.Controls.Add(Me.Option5_1)
        Me.Panel5.Controls.Add(Me.Option5_2)
        Me.Panel5.Controls.Add(Me.Option5_3)
        '
        'Option5_0
        '
        Me.Option5_0.Location = New System.Drawing.Point(0, 2)
        Me.Option5_0.Size = New System.Drawing.Size(76, 20)
        Me.Option5_0.Text = "1-25"
        Me.Option5_0.Checked = True
        Me.Option5_0.Name = "Option5_0"
        '
        'Option5_1
        '
        Me.Option5_1.Location = New System.Drawing.Point(80, 2)
        Me.Option5_1.Size = New System.Drawing.Size(76, 20)
        Me.Option5_1.Text = "26-50"
        Me.Option5_1.Name = "Option5_1"
        '
        'Option5_2
        '
        Me.Option5_2.Location = New System.Drawing.Point(160, 2)
        Me.Option5_2.Size = New System.Drawing.Size(76, 20)
        Me.Option5_2.Text = "51-75"
        Me.Option5_2.Name = "Option5_2"
        '
        'Option5_3
        '
        Me.Option5_3.Location = New System.Drawing.Point(240, 2)
        Me.Option5_3.Size = New System.Drawing.Size(76, 20)
        Me.Option5_3.Text = "76-100"
        Me.Option5_3.Name = "Option5_3"
        '
        'Check1
        '
        Me.Check1.Location = New System.Drawing.Point(400, 122)
        Me.Check1.Size = New System.Drawing.Size(70, 20)
        Me.Check1.Text = "Check1"
        Me.Check1.Name = "Check1"
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Items.AddRange(New Object() {"a", "b", "c", "d", "e", "f", "g"})
        Me.Combo1.Location = New System.Drawing.Point(476, 120)
        Me.Combo1.Size = New System.Drawing.Size(50, 21)
        Me.Combo1.Name = "Combo1"
        '
        'Exe
        '
        Me.Exe.Location = New System.Drawing.Point(532, 120)
        Me.Exe.Size = New System.Drawing.Size(200, 19)
        Me.Exe.Name = "Exe"
        '
        'Command1
        '
        Me.Command1.Location = New System.Drawing.Point(400, 150)
        Me.Command1.Size = New System.Drawing.Size(100, 26)
        Me.Command1.Text = "Path Search"
        Me.Command1.Name = "Command1"
        '
        'Check4_0
        '
        Me.Check4_0.Location = New System.Drawing.Point(760, 8)
        Me.Check4_0.Size = New System.Drawing.Size(50, 20)
        Me.Check4_0.Text = "Ib"
        Me.Check4_0.Name = "Check4_0"
        '
        'Sb_0
        '
        Me.Sb_0.Location = New System.Drawing.Point(812, 8)
        Me.Sb_0.Size = New System.Drawing.Size(290, 19)
        Me.Sb_0.Name = "Sb_0"
        '
        'Check4_1
        '
        Me.Check4_1.Location = New System.Drawing.Point(760, 36)
        Me.Check4_1.Size = New System.Drawing.Size(50, 20)
        Me.Check4_1.Text = "Ic"
        Me.Check4_1.Name = "Check4_1"
        '
        'Sb_1
        '
        Me.Sb_1.Location = New System.Drawing.Point(812, 36)
        Me.Sb_1.Size = New System.Drawing.Size(290, 19)
        Me.Sb_1.Name = "Sb_1"
        '
        'Check4_2
        '
        Me.Check4_2.Location = New System.Drawing.Point(760, 64)
        Me.Check4_2.Size = New System.Drawing.Size(50, 20)
        Me.Check4_2.Text = "Id"
        Me.Check4_2.Name = "Check4_2"
        '
        'Sb_2
        '
        Me.Sb_2.Location = New System.Drawing.Point(812, 64)
        Me.Sb_2.Size = New System.Drawing.Size(290, 19)
        Me.Sb_2.Name = "Sb_2"
        '
        'Text1_0
        '
        Me.Text1_0.Location = New System.Drawing.Point(760, 92)
        Me.Text1_0.Size = New System.Drawing.Size(80, 19)
        Me.Text1_0.Name = "Text1_0"
        '
        'Text1_1
        '
        Me.Text1_1.Location = New System.Drawing.Point(846, 92)
        Me.Text1_1.Size = New System.Drawing.Size(80, 19)
        Me.Text1_1.Name = "Text1_1"
        '
        'Text1_2
        '
        Me.Text1_2.Location = New System.Drawing.Point(932, 92)
        Me.Text1_2.Size = New System.Drawing.Size(80, 19)
        Me.Text1_2.Name = "Text1_2"
        '
        'Text1_3
        '
        Me.Text1_3.Location = New System.Drawing.Point(1018, 92)
        Me.Text1_3.Size = New System.Drawing.Size(80, 19)
        Me.Text1_3.Name = "Text1_3"
        '
        'Text2_0
        '
        Me.Text2_0.Location = New System.Drawing.Point(760, 120)
        Me.Text2_0.Size = New System.Drawing.Size(40, 19)
        Me.Text2_0.Text = "0"
        Me.Text2_0.Name = "Text2_0"
        '
        'Text2_1
        '
        Me.Text2_1.Location = New System.Drawing.Point(806, 120)
        Me.Text2_1.Size = New System.Drawing.Size(40, 19)
        Me.Text2_1.Text = "0"
        Me.Text2_1.Name = "Text2_1"
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(0, 190)
        Me.Panel3.Size = New System.Drawing.Size(1120, 22)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Controls.Add(Me.Option3_0)
        Me.Panel3.Controls.Add(Me.Option3_1)
        Me.Panel3.Controls.Add(Me.Option3_2)
        Me.Panel3.Controls.Add(Me.Option3_3)
        Me.Panel3.Controls.Add(Me.Option3_4)
        Me.Panel3.Controls.Add(Me.Option3_5)
        Me.Panel3.Controls.Add(Me.Option3_6)
        Me.Panel3.Controls.Add(Me.Option3_7)
        Me.Panel3.Controls.Add(Me.Option3_8)
        Me.Panel3.Controls.Add(Me.Option3_9)
        Me.Panel3.Controls.Add(Me.Option3_10)
        '
        'Option3_0
        '
        Me.Option3_0.Location = New System.Drawing.Point(238, 1)
        Me.Option3_0.Size = New System.Drawing.Size(76, 20)
        Me.Option3_0.Text = "Ia"
        Me.Option3_0.Checked = True
        Me.Option3_0.Name = "Option3_0"
        '
        'Option3_1
        '
        Me.Option3_1.Location = New System.Drawing.Point(316, 1)
        Me.Option3_1.Size = New System.Drawing.Size(76, 20)
        Me.Option3_1.Text = "Ib"
        Me.Option3_1.Name = "Option3_1"
        '
        'Option3_2
        '
        Me.Option3_2.Location = New System.Drawing.Point(394, 1)
        Me.Option3_2.Size = New System.Drawing.Size(76, 20)
        Me.Option3_2.Text = "Ic"
        Me.Option3_2.Name = "Option3_2"
        '
        'Option3_3
        '
        Me.Option3_3.Location = New System.Drawing.Point(472, 1)
        Me.Option3_3.Size = New System.Drawing.Size(76, 20)
        Me.Option3_3.Text = "Id"
        Me.Option3_3.Name = "Option3_3"
        '
        'Option3_4
        '
        Me.Option3_4.Location = New System.Drawing.Point(550, 1)
        Me.Option3_4.Size = New System.Drawing.Size(76, 20)
        Me.Option3_4.Text = "Oa"
        Me.Option3_4.Name = "Option3_4"
        '
        'Option3_5
        '
        Me.Option3_5.Location = New System.Drawing.Point(628, 1)
        Me.Option3_5.Size = New System.Drawing.Size(76, 20)
        Me.Option3_5.Text = "Ob"
        Me.Option3_5.Name = "Option3_5"
        '
        'Option3_6
        '
        Me.Option3_6.Location = New System.Drawing.Point(706, 1)
        Me.Option3_6.Size = New System.Drawing.Size(76, 20)
        Me.Option3_6.Text = "Oc"
        Me.Option3_6.Name = "Option3_6"
        '
        'Option3_7
        '
        Me.Option3_7.Location = New System.Drawing.Point(784, 1)
        Me.Option3_7.Size = New System.Drawing.Size(76, 20)
        Me.Option3_7.Text = "Od"
        Me.Option3_7.Name = "Option3_7"
        '
        'Option3_8
        '
        Me.Option3_8.Location = New System.Drawing.Point(862, 1)
        Me.Option3_8.Size = New System.Drawing.Size(76, 20)
        Me.Option3_8.Text = "Oe"
        Me.Option3_8.Name = "Option3_8"
        '
        'Option3_9
        '
        Me.Option3_9.Location = New System.Drawing.Point(940, 1)
        Me.Option3_9.Size = New System.Drawing.Size(76, 20)
        Me.Option3_9.Text = "Of"
        Me.Option3_9.Name = "Option3_9"
        '
        'Option3_10
        '
        Me.Option3_10.Location = New System.Drawing.Point(1018, 1)
        Me.Option3_10.Size = New System.Drawing.Size(76, 20)
        Me.Option3_10.Text = "Og"
        Me.Option3_10.Name = "Option3_10"
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.Location = New System.Drawing.Point(0, 238)
        Me.Panel4.Size = New System.Drawing.Size(1120, 550)
        Me.Panel4.Name = "Panel4"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(1120, 792)
        Me.Controls.Add(Me.Drive1)
        Me.Controls.Add(Me.Dir1)
        Me.Controls.Add(Me.File1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me.Exe)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Check4_0)
        Me.Controls.Add(Me.Sb_0)
        Me.Controls.Add(Me.Check4_1)
        Me.Controls.Add(Me.Sb_1)
        Me.Controls.Add(Me.Check4_2)
        Me.Controls.Add(Me.Sb_2)
        Me.Controls.Add(Me.Text1_0)
        Me.Controls.Add(Me.Text1_1)
        Me.Controls.Add(Me.Text1_2)
        Me.Controls.Add(Me.Text1_3)
        Me.Controls.Add(Me.Text2_0)
        Me.Controls.Add(Me.Text2_1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "Form1"
        Me.Text = "Wsbch"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Friend WithEvents File1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Option1_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Option2_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Option6_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Option6_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Option5_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Option5_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option5_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option5_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Exe As System.Windows.Forms.TextBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Check4_0 As System.Windows.Forms.CheckBox
    Friend WithEvents Sb_0 As System.Windows.Forms.TextBox
    Friend WithEvents Check4_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Sb_1 As System.Windows.Forms.TextBox
    Friend WithEvents Check4_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Sb_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_0 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_0 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Option3_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_4 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_5 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_6 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_7 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_8 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_9 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3_10 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
End Class
