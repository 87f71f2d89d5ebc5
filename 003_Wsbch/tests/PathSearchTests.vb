Imports System.Text

''' <summary>
''' Each test gets a fresh Path Search window over the shared main window. The constructor therefore
''' zeroes the history counters and points Dir1 at a new folder before Command1 opens the window.
''' </summary>
Public Class PathSearchTests
    Implements IClassFixture(Of WsbchFixture)

    Private ReadOnly fx As WsbchFixture
    Private ReadOnly dir As String

    ' A fresh Path Search window opened from the main window in a folder of settings files.
    Public Sub New(fixture As WsbchFixture)
        fx = fixture
        dir = fx.NewFolder()
        ' Of these files, the first listing shows only a.pth, Old.pth-001 and empty.pth; empty.pth
        ' then drops out on any relisting.
        File.WriteAllText(Path.Combine(dir, "a.pth"), "x")
        File.WriteAllText(Path.Combine(dir, "Old.pth-001"), "x")
        File.WriteAllText(Path.Combine(dir, "empty.pth"), "")
        File.WriteAllText(Path.Combine(dir, "cnt.pth"), "x")
        File.WriteAllText(Path.Combine(dir, "b.mnt.pth"), "x")
        File.WriteAllText(Path.Combine(dir, "c.dat"), "x")
        ' Disposing the default instance makes the next Form6 reference create a new window, so no
        ' list or folder is left from an earlier test.
        Form6.Dispose()
        Form1_Text2(0).Text = "0"
        Form1_Text2(1).Text = "0"
        fx.Main.Dir1.Path = dir
        fx.Main.Command1.PerformClick()
    End Sub

    Private Function Names() As String()
        ' Each line begins with the date as yyyy/MM/dd  hh:mm, 17 characters, then two more, so
        ' the name starts at index 19.
        Return Form6.List1.Items.Cast(Of String)().Select(Function(l) l.Substring(19)).ToArray()
    End Function

    <Fact>
    Public Sub ListsSettingsFilesWithTheirDatesAndRelistsOnFolderChange()
        Assert.True(Form6.Visible)
        Assert.Equal({"Old.pth-001", "a.pth", "empty.pth"}, Names().OrderBy(Function(n) n, StringComparer.Ordinal))
        Assert.Equal(Format(File.GetLastWriteTime(Path.Combine(dir, "a.pth")), "yyyy/MM/dd  hh:mm"), Form6.List1.Items.Cast(Of String)().First(Function(l) l.EndsWith("a.pth")).Substring(0, 17))
        ' A folder change filters without regard to case and leaves empty files out.
        Dim other As String = fx.NewFolder()
        File.WriteAllText(Path.Combine(other, "d.pth"), "x")
        File.WriteAllText(Path.Combine(other, "E.MNT.pth"), "x")
        Form6.Dir1.Path = other
        Assert.Equal({"d.pth"}, Names())
        Assert.Equal(other, CurDir())
        Form6.Dir1.Path = dir
        Assert.Equal({"Old.pth-001", "a.pth"}, Names().OrderBy(Function(n) n, StringComparer.Ordinal))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedFiles()
        Form6.Dir1.Path = dir
        Form6.List1.SelectedIndex = Array.IndexOf(Names(), "a.pth")
        Answer(DialogResult.OK)
        Form6.Command5.PerformClick()
        Assert.False(File.Exists(Path.Combine(dir, "a.pth")))
        Assert.Equal({"Old.pth-001"}, Names())
    End Sub

    Private Sub Exec(name As String, answer As DialogResult)
        Form6.Dir1.Path = fx.NewFolder()
        ' Moving Dir1 away and back forces a relist, so files created after the window opened,
        ' such as set.pth, appear.
        Form6.Dir1.Path = dir
        Form6.List1.SelectedIndex = Array.IndexOf(Names(), name)
        ' Armed before the click, because the load question is modal and PerformClick waits on it.
        Dialogs.Answer(answer)
        Form6.Command6.PerformClick()
    End Sub

    <Fact>
    Public Sub ExecLoadsSettingsAndKeepsTheEarlierOnes()
        fx.Main.Exe.Text = "loaded"
        Form1_Ia(1).Text = "two.dat"
        Form1_Ia(2).Text = "three.dat"
        ' With Text2(0) at 0, Wrt writes Wsbch.pth-000, which is then renamed set.pth to be
        ' loaded.
        fx.Main.Wrt()
        File.Move(Path.Combine(dir, "Wsbch.pth-000"), Path.Combine(dir, "set.pth"))
        fx.Main.Exe.Text = "before"
        Form1_Ia(1).Text = "one.dat"
        Form1_Ia(2).Text = ""
        Dim saved As String = PthText()
        ' Yes loads set.pth, puts the settings held before loading on the clipboard, and records
        ' the loaded ones over Wsbch.pth-000, the latest history.
        Exec("set.pth", DialogResult.Yes)
        Assert.False(Form6.Visible)
        Assert.Equal({"loaded", "two.dat", "three.dat"}, {fx.Main.Exe.Text, Form1_Ia(1).Text, Form1_Ia(2).Text})
        Assert.Equal(saved, Clipboard.GetText())
        Assert.Equal(PthText() & Environment.NewLine, File.ReadAllText(Path.Combine(dir, "Wsbch.pth-000"), Encoding.GetEncoding("shift_jis")))
        ' Cancel loads nothing and leaves the window open.
        fx.Main.Command1.PerformClick()
        fx.Main.Exe.Text = "kept"
        Exec("set.pth", DialogResult.Cancel)
        Assert.True(Form6.Visible)
        Assert.Equal("kept", fx.Main.Exe.Text)
    End Sub

    <Fact>
    Public Sub NoShiftsTheHistoryAndCountsOn()
        File.WriteAllText(Path.Combine(dir, "Wsbch.pth-001"), "h1")
        File.WriteAllText(Path.Combine(dir, "Wsbch.pth-002"), "h2")
        Form1_Text2(0).Text = "1"
        Form1_Text2(1).Text = "2"
        fx.Main.Wrt()
        File.Move(Path.Combine(dir, "Wsbch.pth-001"), Path.Combine(dir, "set.pth"))
        File.WriteAllText(Path.Combine(dir, "Wsbch.pth-001"), "h1")
        ' With Text2 at 1 and 2, No records the loaded settings as a new history at 002, moves the
        ' old 002 up to 003 and raises both counters by one; 001 is left as it was.
        Exec("set.pth", DialogResult.No)
        Assert.Equal({"2", "3"}, {Form1_Text2(0).Text, Form1_Text2(1).Text})
        Assert.Equal("h2", File.ReadAllText(Path.Combine(dir, "Wsbch.pth-003")))
        ' The settings file begins with its drive line, here /.
        Assert.StartsWith("/" & vbCrLf, File.ReadAllText(Path.Combine(dir, "Wsbch.pth-002")))
        Assert.Equal("h1", File.ReadAllText(Path.Combine(dir, "Wsbch.pth-001")))
    End Sub

    <Fact>
    Public Sub ReadPthOfWhatWrtWroteGivesTheSameSettings()
        fx.Main.Text1_2.Text = "t2"
        Form1_Pt(0).Text = dir & "/"
        Form1_Og(0).Text = "g"
        Form1_Sb(1).Text = "sb1"
        Form1_Check4(1).Checked = True
        Form1_Option2(3).Checked = True
        Form1_Option6(1).Checked = True
        fx.Main.Check1.Checked = True
        For i As Integer = 1 To 100
            Form1_Pt(i).Text = ""
            Form1_Ia(i).Text = ""
        Next
        Form1_Pt(30).Text = "p30"
        Form1_Ia(30).Text = "i30"
        Form1_Id(30).Text = "d30"
        Form1_Ia(31).Text = "i31"
        Dim before As String = PthText()
        fx.Main.Wrt()
        ' Wrt followed by ReadPth must give back the same PthText, and entries 30 and 31 return as
        ' entries 1 and 2 with the gaps before them closed.
        fx.Main.ReadPth(Path.Combine(dir, "Wsbch.pth-000"), 0)
        Assert.Equal(before, PthText())
        Assert.Equal({"p30", "i30", "d30", "i31", ""}, {Form1_Pt(1).Text, Form1_Ia(1).Text, Form1_Id(1).Text, Form1_Ia(2).Text, Form1_Ia(30).Text})
        Assert.True(Form1_Option6(1).Checked)
        ' Option6 and Option2 go back to 0 so that later tests on the shared form start from them.
        Form1_Option6(0).Checked = True
        Form1_Option2(0).Checked = True
    End Sub

    <Fact>
    Public Sub LastFolderRefreshAndReturn()
        Dim other As String = fx.NewFolder()
        Form6.Dir1.Path = other
        ' Command4 takes Dir1 back to dir, and Command2 relists while staying in that folder.
        Form6.Command4.PerformClick()
        Assert.Equal(dir, Form6.Dir1.Path)
        File.WriteAllText(Path.Combine(dir, "new.pth"), "x")
        Form6.Command2.PerformClick()
        Assert.Contains(dir, Form6.Dir1.Path)
        ' The program's folder, with no drive letter and no file listed yet: the root.
        s1 = Nothing
        Form6.Command3.PerformClick()
        Assert.Equal("/", Form6.Dir1.Path)
        ' Command1 closes the window and brings back the main one.
        Form6.Command1.PerformClick()
        Assert.False(Form6.Visible)
        Assert.True(fx.Main.Visible)
    End Sub

End Class
