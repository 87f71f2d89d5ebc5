' Runs a find-and-replace over Form4's RichText1, or only its selection, taking the find text from
' RichText1 here and the replacement text from RichText2. It also swaps, copies, line-reverses and
' clears these two boxes and moves text through the clipboard. The matching works through the
' shared variables s1, s2, s3 and ch rather than locals, so their values outlive each handler. The
' Load handler must run before the clear buttons work, because Command4_Click looks up the button
' array that Load fills.
Imports System.IO

Public Class Form5

    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kload5 = 1
        Form5_Command4 = GetControlArrayByName(0, 1, Me, "Command4_")
        ' Every clear button gets this one handler, which uses the button's position in the array
        ' to decide which box to empty.
        For Each btn As Button In Form5_Command4
            AddHandler btn.Click, AddressOf Command4_Click
        Next
        ' Setting True and then False makes sure whole-word auto-selection is off, so dragging
        ' selects single characters.
        RichText1.AutoWordSelection = True
        RichText1.AutoWordSelection = False
        RichText2.AutoWordSelection = True
        RichText2.AutoWordSelection = False
    End Sub

    Private Sub Command4_Click(sender As Object, e As EventArgs)
        ' A sender not found in the array leaves Index at -1, so neither box is cleared.
        Dim Index As Integer = -1
        For i As Integer = 0 To Form5_Command4.Length - 1
            If Form5_Command4(i).Equals(sender) Then
                Index = i
                Exit For
            End If
        Next
        If Index = 0 Then
            RichText1.Text = ""
        End If
        If Index = 1 Then
            RichText2.Text = ""
        End If
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Me.Hide()
        ' Setting TopMost to True and back to False brings Form4 to the front without keeping it
        ' always on top.
        Form4.TopMost = True
        Form4.Show()
        Form4.TopMost = False
        CursorPS(Me)
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        ' Any error goes to Label10, so a failed step leaves the text unchanged.
        On Error GoTo Label10
        Cursor.Current = Cursors.WaitCursor
        ' An empty find text skips straight to the cleanup, so Form4's text stays unchanged but
        ' this form still hides.
        If RichText1.Text = "" Then
            GoTo Label10
        End If
        If Form4.RichText1.SelectedText = "" Then
            s1 = Form4.RichText1.Text
        Else
            s1 = Form4.RichText1.SelectedText
        End If
        Dim i As Integer = 1
        Dim k As Integer = 1
Return10:

        ' A For bound is evaluated only once, so each replacement jumps back here to recompute it
        ' from the new length of s1.
        s3 = s1

        ' i runs over every start where the find text still fits: for s1 "abcab" and find "ab", i
        ' goes from 1 to 4.
        For i = k To Len(s3) - Len(RichText1.Text) + 1
            s2 = Mid(s1, i, Len(RichText1.Text))
            ' Like with both sides lowercased makes the match case-insensitive, and characters
            ' such as ?, * and # in the find text act as wildcards.
            ch = LCase(s2) Like LCase(RichText1.Text)
            If ch = True Then
                ' The last Mid length is the count of characters after the match, so the rebuilt
                ' text is the prefix, then the replacement, then that tail.
                s1 = Mid(s1, 1, i - 1) & RichText2.Text & Mid(s1, i + Len(RichText1.Text), Len(s1) - i - Len(RichText1.Text) + 1)
                ' k is the first position after the replacement, where scanning resumes.
                ' For "aXa" with find "a" and replace "bb", s1 becomes "bbXa" and k is 3.
                k = Len(Mid(s1, 1, i - 1) & RichText2.Text) + 1
                ' The replacement text is never rescanned, so replacing "a" with "aa" cannot loop
                ' forever.
                If k <= Len(s1) - Len(RichText1.Text) + 1 Then
                    GoTo Return10
                Else
                    Exit For
                End If
            End If
        Next

        ' This must give the same result as the check above, so the result goes back to the whole
        ' text or to the selection it came from.
        If Form4.RichText1.SelectedText = "" Then
            Form4.RichText1.Text = s1
        Else
            Form4.RichText1.SelectedText = s1
        End If
Label10:
        ' Reached on success, on an empty find text and on any error.
        Cursor.Current = Cursors.Default
        Form4.RichText1.Refresh()
        Me.Hide()
        Form4.Command1.Focus()
    End Sub

    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        'hiki
        s1 = RichText1.Text
        s2 = RichText2.Text
        RichText1.Text = s2
        RichText2.Text = s1
    End Sub

    Private Sub Command7_Click(sender As Object, e As EventArgs) Handles Command7.Click
        'yok
        RichText2.Text = RichText1.Text
    End Sub

    Private Sub Command5_Click(sender As Object, e As EventArgs) Handles Command5.Click
        'Reverse
        Dim i, i1 As Integer
        ' This holds 10001 lines and grows for a longer text.
        Dim line(10000) As String
        If RichText1.Text = "" Then
            Exit Sub
        End If
        Dim strReader As StringReader = New StringReader(RichText1.Text)
        i = 0
        ' Peek returns -1 once all input is read, which ends the loop.
        While strReader.Peek() > -1
            ' Doubling the upper bound keeps the number of resizes small for long texts.
            If i > UBound(line) Then ReDim Preserve line(2 * i)
            line(i) = strReader.ReadLine()
            i = i + 1
        End While

        i1 = i - 1

        ' A single-line text leaves RichText2 as it was.
        If i1 = 0 Then
            Exit Sub
        Else
            RichText2.Text = ""
            For i = 0 To i1
                ' Each line, the last one included, gets a trailing CrLf: "a", "b", "c" become
                ' "c", "b", "a", each followed by CrLf.
                RichText2.Text = RichText2.Text & line(i1 - i) & vbCrLf
            Next
        End If
    End Sub

    Private Sub Command16_Click(sender As Object, e As EventArgs) Handles Command16.Click
        'Copy
        s1 = RichText2.Text
        Clipboard.Clear()
        ' SetText throws on an empty string, so an empty RichText2 only clears the clipboard.
        If s1 <> "" Then Clipboard.SetText(s1)
    End Sub


    Private Sub Command12_Click(sender As Object, e As EventArgs) Handles Command12.Click
        'Rich1 Rich2 none
        s1 = RichText1.Text
        ' Assigning the text back to itself reloads it as plain text, dropping its formatting, so
        ' the new font applies to all of it.
        RichText1.Text = s1
        s1 = RichText2.Text
        RichText2.Text = s1
        ' Form1_Option6(0) chooses which of the two font names is used, both at 9 points.
        If Form1_Option6(0).Checked Then
            RichText1.Font = New Font("ＭＳ 明朝", 9)
            RichText2.Font = New Font("ＭＳ 明朝", 9)
        Else
            RichText1.Font = New Font("MS Mincho", 9)
            RichText2.Font = New Font("MS Mincho", 9)
        End If
        RichText1.Refresh()
        RichText2.Refresh()
    End Sub

    Private Sub CutTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutTToolStripMenuItem.Click
        ' Copy cut
        If RichText1.SelectionLength > 0 Then
            RichText1.Cut()
        End If
        If RichText2.SelectionLength > 0 Then
            RichText2.Cut()
        End If
    End Sub

    Private Sub CopyCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyCToolStripMenuItem.Click
        ' Copy copy
        If RichText1.SelectionLength > 0 Then
            RichText1.Copy()
        End If
        If RichText2.SelectionLength > 0 Then
            RichText2.Copy()
        End If
    End Sub

    Private Sub PastePToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PastePToolStripMenuItem.Click
        ' Copy paste
        Dim objData As IDataObject = Clipboard.GetDataObject
        If objData IsNot Nothing Then
            ' Pastes only when the clipboard holds text, and only into the box that has focus.
            If objData.GetDataPresent(DataFormats.Text) Then
                If RichText1.Focused Then
                    RichText1.Paste()
                End If
                If RichText2.Focused Then
                    RichText2.Paste()
                End If
            End If
        End If
    End Sub

    Private Sub RichText1_KeyUp(sender As Object, e As KeyEventArgs) Handles RichText1.KeyUp
        ' All four handlers write the same slst, so it holds the caret position from whichever box
        ' was last clicked or typed in.
        slst = RichText1.SelectionStart
    End Sub

    Private Sub RichText1_MouseUp(sender As Object, e As MouseEventArgs) Handles RichText1.MouseUp
        slst = RichText1.SelectionStart
    End Sub

    Private Sub RichText2_KeyUp(sender As Object, e As KeyEventArgs) Handles RichText2.KeyUp
        slst = RichText2.SelectionStart
    End Sub

    Private Sub RichText2_MouseUp(sender As Object, e As MouseEventArgs) Handles RichText2.MouseUp
        slst = RichText2.SelectionStart
    End Sub

    Private Sub RichText1_TextChanged(sender As Object, e As EventArgs) Handles RichText1.TextChanged

    End Sub
End Class
