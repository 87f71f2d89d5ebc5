''' <summary>
''' Checks the main window's start-up state, paging and folder changes on the one window a shared
''' WsbchFixture started for the class. It verifies the 101-entry arrays, the sizes of the
''' inclusive-bound groups and the filled messages. It also checks that ticking a page brings its
''' first entry to the top, and that folder and drive changes reach File1, the current directory,
''' Cdir and Cdrive.
''' </summary>
Public Class Form1Tests
    Implements IClassFixture(Of WsbchFixture)

    Private ReadOnly fx As WsbchFixture

    Public Sub New(fixture As WsbchFixture)
        fx = fixture
    End Sub

    <Fact>
    Public Sub StartFillsEveryArray()
        Dim f As Wsbch.Form1 = fx.Main
        Assert.True(f.Visible)
        For Each a As Array In New Array() {Form1_Pt, Form1_Ia, Form1_Ib, Form1_Ic, Form1_Id, Form1_Oa, Form1_Ob, Form1_Oc, Form1_Od, Form1_Oe, Form1_Of, Form1_Og, Form1_Checki, Form1_Commandi}
            Assert.Equal(101, a.Length)
        Next
        Assert.Equal({3, 4, 11, 4, 2, 3, 3, 4, 2}, {Form1_Option1.Length, Form1_Option2.Length, Form1_Option3.Length, Form1_Option5.Length, Form1_Option6.Length, Form1_Check4.Length, Form1_Sb.Length, Form1_Text1.Length, Form1_Text2.Length})
        Assert.Same(f.Option3_10, Form1_Option3(10))
        Assert.Equal("0", Form1_Text2(1).Text)
        Assert.All({msg07, msg10, msg11, msg13, msg14, msg16, msg17, msg32, msg33, msg34, msg35, msg36, msg37}, Sub(m) Assert.NotEmpty(m))
    End Sub

    <Fact>
    Public Sub PageBringsItsEntriesIntoView()
        Form1_Option5(2).Checked = True
        ' Page index 2 scrolls 1100 pixels, entry 51's y, so that marker's Top becomes 0.
        Assert.Equal(0, Form1_Commandi(51).Top)
        Assert.True(Form1_Pt(1).Visible)
        Form1_Option5(0).Checked = True
        Assert.Equal(0, Form1_Commandi(1).Top)
    End Sub

    <Fact>
    Public Sub FolderChangeMovesFileListAndCurrentDirectory()
        Dim f As Wsbch.Form1 = fx.Main
        Dim d As String = fx.NewFolder()
        File.WriteAllText(Path.Combine(d, "b.dat"), "x")
        f.Dir1.Path = d
        Assert.Equal({"b.dat"}, f.File1.Items.Cast(Of String)())
        Assert.Equal(d, CurDir())
        Assert.Equal(d, Cdir)
        ' A drive spec that names no listed drive selects the drive that holds it.
        f.Drive1.Drive = d & "/b.dat"
        Assert.Equal("/", f.Drive1.Drive)
        Assert.Equal("/", Cdrive)
    End Sub

End Class
