Imports System.Text

''' <summary>
''' All tests share one fixture, so the forms and shared arrays carry their state from test to test.
''' The constructor resets the entries, and tests put back any ticks and visibility it does not
''' reset.
''' </summary>
Public Class EditTests
    Implements IClassFixture(Of WsbchFixture)

    Private Shared ReadOnly sjis As Encoding = Encoding.GetEncoding("shift_jis")
    Private ReadOnly fx As WsbchFixture
    Private ReadOnly dir As String

    ' Entries 1 to 3: a.dat, a name with no file, c.dat; entry 26 on the second page.
    Public Sub New(fixture As WsbchFixture)
        fx = fixture
        dir = fx.NewFolder() & "/"
        ' All 101 entries are cleared because names left by earlier tests, such as entry 4's,
        ' would stop Next and Previous.
        For i As Integer = 0 To 100
            For Each t As TextBox In {Form1_Pt(i), Form1_Ia(i), Form1_Ib(i), Form1_Oa(i), Form1_Ob(i), Form1_Oc(i), Form1_Od(i), Form1_Oe(i), Form1_Of(i), Form1_Og(i)}
                t.Text = ""
            Next
        Next
        ' Option3(0) makes markers open the Ia column, and Option1(0) is the setting under which a
        ' save under a new name derives output names.
        Form1_Option3(0).Checked = True
        Form1_Option1(0).Checked = True
        SetEntry(1, "a.dat", "first" & vbCrLf & "日本語")
        SetEntry(2, "gone.dat", Nothing)
        SetEntry(3, "c.dat", "third")
        SetEntry(26, "z.dat", "page two")
        Form4.Hide()
    End Sub

    Private Sub SetEntry(n As Integer, name As String, text As String)
        Form1_Pt(n).Text = dir
        Form1_Ia(n).Text = name
        ' Written in Shift JIS to match how Chck reads; a Nothing text leaves a name with no file
        ' behind it.
        If text IsNot Nothing Then File.WriteAllText(dir & name, text, sjis)
    End Sub

    Private Sub Open(n As Integer)
        Form1_Commandi(n).PerformClick()
    End Sub

    <Fact>
    Public Sub MarkerOpensTheEntryInTheEditor()
        Open(1)
        Assert.Equal(0, lchck)
        Assert.True(Form4.Visible)
        Assert.True(fx.Main.Visible)
        Assert.Equal("=", Form1_Commandi(1).Text)
        Assert.Equal("*", Form1_Commandi(3).Text)
        Assert.Equal({dir, "a.dat"}, {Form4.Text2_0.Text, Form4.Text2_1.Text})
        ' RichText1 may return its line breaks as LF, so the comparison is made on LF only.
        Assert.Equal("first" & vbLf & "日本語", Form4.RichText1.Text.Replace(vbCrLf, vbLf))
        Assert.Contains("Data Size : ", Form4.Text1.Text)
        Assert.False(Form4.Command1.Visible)
        Assert.True(Form4.Text1.Visible)
        ' Nothing to open leaves the editor as it is.
        Open(2)
        Assert.Equal(1, lchck)
        Assert.Equal("a.dat", Form4.Text2_1.Text)
    End Sub

    <Fact>
    Public Sub OpensAFileWithAShortName()
        SetEntry(4, "ab", "two")
        Open(4)
        Assert.Equal({"ab", "two"}, {Form4.Text2_1.Text, Form4.RichText1.Text})
    End Sub

    <Fact>
    Public Sub OpenTakesTheSharedFolderOfTheTickedColumn()
        Dim other As String = fx.NewFolder() & "/"
        File.WriteAllText(other & "b.dat", "shared", sjis)
        Form1_Ib(1).Text = "b.dat"
        Form1_Sb(0).Text = other
        Form1_Check4(0).Checked = True
        Form1_Option3(1).Checked = True
        Open(1)
        ' Check4(0) is unticked right after the click, or the shared form would swap Sb(0) in as
        ' the folder for Ib in later tests.
        Form1_Check4(0).Checked = False
        Assert.Equal(other, Form4.Text2_0.Text)
        Assert.Equal("shared", Form4.RichText1.Text)
    End Sub

    <Fact>
    Public Sub NextAndPreviousSkipEntriesWithNothingToOpen()
        Open(1)
        ' Next skips entry 2, whose file is missing, and the empty entries 4 to 25, so 3 and then
        ' 26 follow 1.
        Form4.Command10_0.PerformClick()
        Assert.Equal(3, txtNo)
        Assert.Equal("c.dat", Form4.Text2_1.Text)
        Form4.Command10_0.PerformClick()
        Assert.Equal(26, txtNo)
        Form4.Command10_1.PerformClick()
        Assert.Equal(3, txtNo)
        ' Going back to entry 3 ticks page index 0, which holds entries 1 to 25.
        Assert.True(Form1_Option5(0).Checked)
        Form4.Command10_1.PerformClick()
        Assert.Equal(1, txtNo)
        Assert.Equal("a.dat", Form4.Text2_1.Text)
        ' With nothing to open before it, the entry stays the current one.
        Form1_Pt(1).Text = ""
        Form1_Pt(2).Text = ""
        Open(3)
        Form4.Command10_1.PerformClick()
        Assert.Equal(3, txtNo)
    End Sub

    <Fact>
    Public Sub SaveWritesTheTextAndDerivesOutputNames()
        Open(3)
        Form4.RichText1.Text = "changed"
        Assert.True(Form4.Command1.Visible)
        ' Save writes the text with a trailing line break and hides Command1 again.
        Form4.Command1.PerformClick()
        Assert.Equal("changed" & Environment.NewLine, File.ReadAllText(dir & "c.dat", sjis))
        Assert.False(Form4.Command1.Visible)
        ' Under a new name: the entry takes it, with the outputs whose row-0 entry is set.
        Form1_Oa(0).Text = "x"
        Form1_Oc(0).Text = "x"
        Form4.Text2_1.Text = "job12.dat"
        ' job12.dat yields job12.ota and job12.otc only for Oa and Oc, whose row-0 boxes are
        ' non-empty; Ob stays empty.
        Form4.Command1.PerformClick()
        Assert.True(File.Exists(dir & "job12.dat"))
        Assert.Equal({"job12.dat", "job12.ota", "", "job12.otc"}, {Form1_Ia(3).Text, Form1_Oa(3).Text, Form1_Ob(3).Text, Form1_Oc(3).Text})
        ' Over another existing file only after msg10 is answered Yes.
        Form4.Text2_1.Text = "a.dat"
        ' Answer has to be armed before the click: the overwrite question is modal, so
        ' PerformClick returns only after the timer answers it.
        Answer(DialogResult.Yes)
        Form4.Command1.PerformClick()
        Assert.Equal("changed" & Environment.NewLine, File.ReadAllText(dir & "a.dat", sjis))
    End Sub

    <Fact>
    Public Sub DerivedNamesNeverEqualTheInput()
        Form1_Oa(0).Text = "x"
        Form1_Ob(0).Text = "x"
        Open(1)
        Form4.Text2_1.Text = "run.ota"
        Form4.Command1.PerformClick()
        ' An input named run.ota would equal its own output name, so the outputs gain an x:
        ' runx.ota and runx.otb.
        Assert.Equal({"runx.ota", "runx.otb"}, {Form1_Oa(1).Text, Form1_Ob(1).Text})
        ' With Option1(2) ticked, a new name goes into Ia but the earlier output names are kept.
        Form1_Option1(2).Checked = True
        Form4.Text2_1.Text = "new.dat"
        Form4.Command1.PerformClick()
        Assert.Equal({"new.dat", "runx.ota"}, {Form1_Ia(1).Text, Form1_Oa(1).Text})
    End Sub

    <Fact>
    Public Sub RenameMovesTheFile()
        Open(1)
        Form4.Text2_1.Text = "renamed.dat"
        Form4.Command5.PerformClick()
        Assert.False(File.Exists(dir & "a.dat"))
        Assert.True(File.Exists(dir & "renamed.dat"))
        Assert.Equal("renamed.dat", Form1_Ia(1).Text)
        ' Onto an existing file only after msg14 is answered Yes.
        Form4.Text2_1.Text = "c.dat"
        ' Answering No leaves the rename undone, so renamed.dat is still there.
        Answer(DialogResult.No)
        Form4.Command5.PerformClick()
        Assert.True(File.Exists(dir & "renamed.dat"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFileAndStepsBack()
        Open(3)
        ' OK confirms the delete. The file's text ends up on the clipboard, Ia is cleared, the row
        ' is hidden, and txtNo steps back past entry 2, which has no file, to 1.
        Answer(DialogResult.OK)
        Form4.Command13.PerformClick()
        Assert.False(File.Exists(dir & "c.dat"))
        Assert.Equal("third", Clipboard.GetText())
        Assert.Equal("", Form1_Ia(3).Text)
        Assert.False(Form1_Pt(3).Visible)
        Assert.Equal(1, txtNo)
        ' The row is shown again so that later tests on the shared form still see it.
        Form1_Pt(3).Visible = True
        Form1_Checki(3).Visible = True
    End Sub

    <Fact>
    Public Sub FullReloadsOrNormalisesTheText()
        Open(1)
        Form4.RichText1.Text = "unsaved"
        ' A left press on Command4 reloads the file from disk and drops the unsaved text.
        Form4.Command4.GetType().GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form4.Command4, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
        Assert.StartsWith("first", Form4.RichText1.Text)
        ' A right press ends a line at a lone CR or a lone LF and turns the tab into four spaces.
        Form4.RichText1.Text = "ab" & vbCr & "cd" & vbLf & vbTab & "ef"
        MouseDown(Form4.Command4, MouseButtons.Right)
        Assert.Equal({"ab", "cd", "    ef"}, Form4.RichText1.Lines)
    End Sub

    Private Shared Sub MouseDown(c As Control, button As MouseButtons)
        ' OnMouseDown is protected, so reflection raises MouseDown with a chosen button, which
        ' PerformClick cannot choose.
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New MouseEventArgs(button, 1, 1, 1, 0)})
    End Sub

    <Fact>
    Public Sub CopyReplaceAndTheTextTools()
        Open(1)
        Form4.Command16.PerformClick()
        Assert.Equal(Form4.RichText1.Text, Clipboard.GetText())
        Form4.Command11.PerformClick()
        Assert.True(Form5.Visible)
        Form5.Hide()
        ' Tab/Space: Combo1 spaces a tab.
        Form4.RichText1.Text = "a" & vbTab & "b"
        Form4.Combo1.Text = "2"
        Form4.Command14.PerformClick()
        Assert.Equal("a  b", Form4.RichText1.Text)
        ' 2B_Space: each double-byte space is shown, then made two spaces.
        Form4.RichText1.Text = "x　y"
        Answer(DialogResult.OK)
        Form4.Command18.PerformClick()
        Assert.Equal("x  y", Form4.RichText1.Text)
        Assert.Equal("1", Form4.Text3.Text)
    End Sub

    <Fact>
    Public Sub CaretButtonsAndOvertype()
        Open(1)
        MouseDown(Form4.Command9, MouseButtons.Left)
        ' A left press puts the caret after all five characters of a.dat, and a right press puts
        ' it at the start.
        Assert.Equal(5, Form4.Text2_1.SelectionStart)
        MouseDown(Form4.Command9, MouseButtons.Right)
        Assert.Equal(0, Form4.Text2_1.SelectionStart)
        Assert.True(Form4.KeyPreview)
        insMode = 0
        ' With insMode 0, a key press leaves one character selected, ready to be typed over.
        Form4.Text2_1.GetType().GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form4.Text2_1, {New KeyPressEventArgs("b"c)})
        Assert.Equal(1, Form4.Text2_1.SelectionLength)
    End Sub

    <Fact>
    Public Sub FolderModeNewAndDeleteFolder()
        Open(1)
        Form4.Dir1.Path = dir
        ' Command6 shows Dir1 for folder mode; Command7 then creates (left press) or deletes
        ' (right press) the folder named in the input box, here sub.
        Form4.Command6.PerformClick()
        Assert.True(Form4.Dir1.Visible)
        Answer(DialogResult.OK, "sub")
        MouseDown(Form4.Command7, MouseButtons.Left)
        Assert.True(Directory.Exists(dir & "sub"))
        Answer(DialogResult.OK, "sub")
        MouseDown(Form4.Command7, MouseButtons.Right)
        Assert.False(Directory.Exists(dir & "sub"))
        ' A click on the folder box takes the folder list's path and closes folder mode.
        Form4.Text2_0.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form4.Text2_0, {EventArgs.Empty})
        ' The folder box gets Dir1.Path with a backslash appended, and Command6's caption goes
        ' back to 6.
        Assert.Equal(Form4.Dir1.Path & "\", Form4.Text2_0.Text)
        Assert.Equal("6", Form4.Command6.Text)
        Assert.False(Form4.Dir1.Visible)
    End Sub

    <Fact>
    Public Sub FontsHelpPaneAndMenu()
        Open(1)
        Form4.Command15.PerformClick()
        Assert.Equal(9, Form4.RichText1.Font.Size)
        Form4.ComboBox1.SelectedIndex = 1
        Assert.StartsWith("wsf:", Form4.RichText2.Text)
        Form1_Pt(3).Text = dir
        File.WriteAllText(dir & "wsbA.dat", "bench", sjis)
        Form1_Ia(3).Text = "wsbA.dat"
        Open(3)
        ' Opening wsbA.dat with help text loaded shows the help pane: RichText2 is 293 wide and
        ' RichText1 is 620 plus the form's width beyond 930.
        Assert.Equal({620 + Form4.Width - 930, 293}, {Form4.RichText1.Width, Form4.RichText2.Width})
        Form4.RichText1.SelectAll()
        Form4.CopyCToolStripMenuItem.PerformClick()
        Assert.Equal("bench", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub SwitchToTheOutputOfComboAndBack()
        File.WriteAllText(dir & "a.otb", "out", sjis)
        Form1_Ob(1).Text = "a.otb"
        Open(1)
        ' Combo1 "b" names the output column: Command17 ticks Option3(5) (Ob) and opens a.otb, and
        ' a second press returns to Option3(0) and a.dat.
        fx.Main.Combo1.Text = "b"
        Form4.Command17.PerformClick()
        Assert.True(Form1_Option3(5).Checked)
        Assert.Equal("out", Form4.RichText1.Text)
        Form4.Command17.PerformClick()
        Assert.True(Form1_Option3(0).Checked)
        Assert.Equal("a.dat", Form4.Text2_1.Text)
    End Sub

    <Fact>
    Public Sub ReturnGoesBackToTheMainWindow()
        Open(1)
        Form4.Command2.PerformClick()
        ' Return hides the editor and resets the marker to *.
        Assert.False(Form4.Visible)
        Assert.Equal("*", Form1_Commandi(1).Text)
        Assert.True(fx.Main.Visible)
    End Sub

End Class
