''' <summary>
''' Tests the replace dialog, Form5, against Form4's text box by clicking their buttons as a user
''' would, and checks the text and which form is visible. Before each test the constructor shows
''' Form4, clicks its Command11 to bring Form5 up, and empties Form5's search and replacement boxes.
''' A replace hides Form5, so a test that replaces again clicks Command11 first. All tests use the
''' same default form instances, so Form4's text from one step stays until a later step sets it.
''' </summary>
Public Class ReplaceTests
    Implements IClassFixture(Of WsbchFixture)

    Public Sub New(fixture As WsbchFixture)
        Form4.Show()
        Form4.Command11.PerformClick()
        Form5.RichText1.Text = ""
        Form5.RichText2.Text = ""
    End Sub

    <Fact>
    Public Sub ExecReplacesWithoutRegardToCaseAndGoesOn()
        ' Both the lowercase and the uppercase a match "a", and each becomes "bb": "aXA" gives
        ' "bbXbb".
        Form4.RichText1.Text = "aXA"
        Form4.RichText1.SelectionLength = 0
        Form5.RichText1.Text = "a"
        Form5.RichText2.Text = "bb"
        Form5.Command1.PerformClick()
        Assert.Equal("bbXbb", Form4.RichText1.Text)
        Assert.False(Form5.Visible)
        ' Only the selection, when there is one.
        Form4.RichText1.Text = "aaa|aaa"
        ' Selects characters 4 to 6, the "aaa" after the bar, so "aaa|aaa" gives "aaa|bbbbbb".
        Form4.RichText1.Select(4, 3)
        Form4.Command11.PerformClick()
        Form5.Command1.PerformClick()
        Assert.Equal("aaa|bbbbbb", Form4.RichText1.Text)
        ' After that match, a search text that is no valid pattern leaves the text as it is.
        Form4.RichText1.Text = "a[b"
        Form4.RichText1.SelectionLength = 0
        Form4.Command11.PerformClick()
        ' An unclosed bracket is not a valid pattern.
        Form5.RichText1.Text = "[b"
        Form5.Command1.PerformClick()
        Assert.Equal("a[b", Form4.RichText1.Text)
    End Sub

    <Fact>
    Public Sub ExecGoesOnAfterAReplacementThatMatchesAgain()
        Form4.RichText1.Text = "bee line"
        Form4.RichText1.SelectionLength = 0
        Form5.RichText1.Text = "e"
        Form5.RichText2.Text = "E"
        ' In "bee line" both letters of "ee" are replaced one after the other, so each of the
        ' three e's becomes E.
        Form5.Command1.PerformClick()
        Assert.Equal("bEE linE", Form4.RichText1.Text)
        ' With nothing as the replacement, a match at the very end goes too.
        Form4.RichText1.Text = "aaa"
        Form4.Command11.PerformClick()
        Form5.RichText1.Text = "a"
        Form5.RichText2.Text = ""
        Form5.Command1.PerformClick()
        Assert.Equal("", Form4.RichText1.Text)
    End Sub

    <Fact>
    Public Sub TheTwoBoxesTools()
        Form5.RichText1.Text = "one" & vbCrLf & "two"
        Form5.RichText2.Text = "x"
        ' Command3 leaves RichText1 holding RichText2's text.
        Form5.Command3.PerformClick()
        Assert.Equal("x", Form5.RichText1.Text)
        Form5.Command7.PerformClick()
        Assert.Equal("x", Form5.RichText2.Text)
        Form5.RichText1.Text = "one" & vbCrLf & "two"
        ' The two lines come back reversed, with an empty last line, as the Lines array of
        ' RichText2.
        Form5.Command5.PerformClick()
        Assert.Equal({"two", "one", ""}, Form5.RichText2.Lines)
        Form5.Command16.PerformClick()
        Assert.Equal(Form5.RichText2.Text, Clipboard.GetText())
        ' Once RichText2 is emptied, Command16 leaves the clipboard empty too.
        Form5.Command4_1.PerformClick()
        Assert.Equal("", Form5.RichText2.Text)
        Form5.Command16.PerformClick()
        Assert.Equal("", Clipboard.GetText())
        Form5.Command4_0.PerformClick()
        Assert.Equal("", Form5.RichText1.Text)
        Form5.Command12.PerformClick()
        Assert.Equal(9, Form5.RichText2.Font.Size)
        Form5.RichText1.Text = "cut me"
        Form5.RichText1.SelectAll()
        Form5.CutTToolStripMenuItem.PerformClick()
        Assert.Equal("cut me", Clipboard.GetText())
        ' Command2 hides Form5 and leaves Form4 showing.
        Form5.Command2.PerformClick()
        Assert.False(Form5.Visible)
        Assert.True(Form4.Visible)
    End Sub

End Class
