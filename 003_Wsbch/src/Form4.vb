' Edits one file's text for the row txtNo and the column picked by Form1's Option3 buttons: the
' folder sits in Text2_0, the file name in Text2_1, the contents in RichText1, and RichText2 shows
' a help text chosen in ComboBox1. Navigation, reload, save and delete all read Form1's per-row
' control arrays at the shared index txtNo and hand a folder box and a name box to Form1.Chck.
' Saves write RichText1 as Shift_JIS to folder plus name, and ChgTxt copies the path boxes back
' into Form1's row only after such a write. Any edit to the text or the path boxes shows the save
' and undo buttons and hides the file-info label Text1, and a save or a failed write reverses
' that. Much of the working data travels through shared module variables such as txtNo, s1, rt,
' slst and lchck rather than locals.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing

Public Class Form4
    ''' <summary>
    ''' Runs once when the form loads and sets the shared flag kload4 to 1. Fills Form4_Command10
    ''' and Form4_Text2 with this form's controls found by the name prefixes Command10_ and Text2_.
    ''' The shared handlers attached below find which control fired by its position in these arrays,
    ''' so the arrays are filled before the handlers are attached.
    ''' </summary>
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kload4 = 1
        ' Tooltips wait two seconds before showing and stay for ten seconds. They also appear
        ' while the form is not the active window.
        ToolTip1.InitialDelay = 2000    ' デフォルト：500(ms)
        ToolTip1.ReshowDelay = 1000     ' デフォルト：100(ms)
        ToolTip1.AutoPopDelay = 10000   ' デフォルト：5000(ms)
        ToolTip1.ShowAlways = True      ' デフォルト：true

        Form4_Command10 = GetControlArrayByName(0, 1, Me, "Command10_")
        Form4_Text2 = GetControlArrayByName(0, 1, Me, "Text2_")

        ' Assigning True and then False ends with automatic word selection off, so a mouse drag in
        ' the editor selects by character.
        RichText1.AutoWordSelection = True      ' 自動単語単位選択
        RichText1.AutoWordSelection = False

        ' command10_0～1
        Dim btn As Button
        ' Both step buttons share Command10_Click, which moves to the next row for Command10_0 and
        ' to the previous row for any other sender.
        For Each btn In Form4_Command10
            AddHandler btn.Click, AddressOf Command10_Click
        Next

        ' text2_0～1
        Dim tex As TextBox
        ' Both path boxes share one Click, one TextChanged and one KeyPress handler. Each handler
        ' finds the box that fired by its index in Form4_Text2, where 0 is the folder box and 1 is
        ' the file name box.
        For Each tex In Form4_Text2
            AddHandler tex.Click, AddressOf Text2_Click
            AddHandler tex.TextChanged, AddressOf Text2_TextChanged
            AddHandler tex.KeyPress, AddressOf Text2_KeyPress
        Next tex

    End Sub


    ''' <summary>
    ''' Keeps the form at least 930 by 805 and lays out the two text panes from how far the form
    ''' exceeds a base size. DemW counts from 930 but DemH counts from 904, so at the minimum height
    ''' DemH is -99 and both panes are 805 - 99 = 706 high. For any other file name the help pane
    ''' RichText2 is DemW wide, which is 0 at the minimum width, so it only shows once the form is
    ''' widened.
    ''' </summary>
    Friend Sub Form4_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If Me.Width < 930 Then Me.Width = 930
        If Me.Height < 805 Then Me.Height = 805

        Dim DemW, DemH As Long
        DemW = Me.Width - 930
        DemH = Me.Height - 904

        Dim ty As String
        ty = Text2_1.Text

        RichText1.Height = 805 + DemH
        RichText2.Height = 805 + DemH
        RichText1.Width = 913 + DemW
        RichText2.Width = 0 + DemW
        If ty <> "" Then
            ' Only a name that starts with wsf, wsr or wsb and ends with dat shows the help pane:
            ' 620 plus DemW for the editor and 293 for the help.
            If (Strings.Left(ty, 3) = "wsf" Or Strings.Left(ty, 3) = "wsr" Or Strings.Left(ty, 3) = "wsb") And Strings.Right(ty, 3) = "dat" Then
                ' For "wsf01.dat" in a form 1030 wide, DemW is 100, so the editor is 720 wide and
                ' the help pane 293 wide, starting at x 721.
                RichText1.Width = 620 + DemW
                RichText2.Width = 293
            End If
        End If

        ' RichText2 is placed one pixel past RichText1's right edge, so this has to come after
        ' both width assignments.
        RichText1.Location = New Point(1, 58)
        RichText2.Location = New Point(RichText1.Width + 1, 58)
    End Sub


    Private Sub Command18_Click(sender As Object, e As EventArgs) Handles Command18.Click
        s0 = RichText1.Text
        Dim xp As Long
        Dim lg As Long
        lg = Len(s0)
        s1 = "  "
        s2d = "##"
        s2 = "　"
        ' Text3 is reset here and then counts hits; Command15 also resets it to "0".
        Text3.Text = "0"
        Dim sp As Integer
        sp = 1
        ' sp is where the next search starts. Each replacement makes the text one character
        ' longer, so lg is refreshed after every hit.
        While True
            xp = InStr(sp, s0, s2)
            If xp > lg Then Exit Sub
            ' No full-width spaces remain, so sp goes back to 1 and the second pass scans the
            ' whole text.
            If xp = 0 Then
                s3 = s0
                sp = 1
                Exit While
            End If

            ' Adding a number to the string in Text3 is numeric addition here, so the box shows 1,
            ' 2, 3 as hits accumulate.
            Text3.Text = CInt(Text3.Text + 1)
            ' Everything before the hit, then "##", then everything after the single full-width
            ' character.
            s3 = Mid(s0, 1, xp - 1) + s2d + Mid(s0, xp + 1)
            RichText1.Text = s3
            RichText1.Refresh()
            ' The modal message box pauses the loop at each hit while the refreshed editor shows
            ' the "##" marker.
            rt = MsgBox(msg37, MsgBoxStyle.OkOnly, "Double byte space checker")
            s0 = s3
            lg = Len(s0)
            sp = xp + 1
        End While
        While True
            xp = InStr(sp, s0, s2d)
            If xp > lg Or xp = 0 Then Exit While
            ' Mid from xp + 2 skips both marker characters and puts two characters in their place,
            ' so this pass keeps the text length unchanged.
            s3 = Mid(s0, 1, xp - 1) + s1 + Mid(s0, xp + 2)
            RichText1.Text = s3
            RichText1.Refresh()
            s0 = s3
            sp = xp + 1
        End While
    End Sub


    ''' <summary>
    ''' Steps txtNo to the next row (index 0) or the previous row (any other index) of Form1 that
    ''' has a visible row button and a visible, non-empty folder box. It then passes that row's
    ''' boxes to Form1.Chck. If Chck sets lchck to 1, control jumps back to label 20 and steps again
    ''' in the same direction, so such rows are passed over. If no usable row is found, txtNo goes
    ''' back to where it was and only Form1's Option5 page is updated.
    ''' </summary>
    Private Sub Command10_Click(sender As Object, e As EventArgs)
        ' index stays -1 when the sender is neither step button, as when Command13 calls this with
        ' 0, and -1 falls into the backward branch.
        Dim index As Integer = -1
        Dim i As Integer
        For i = 0 To Form4_Command10.Length - 1
            If Form4_Command10(i).Equals(sender) Then
                index = i
                Exit For
            End If
        Next

        ' From here on a runtime error does not stop the handler; execution continues with the
        ' next statement.
        On Error Resume Next
20:
        Select Case index
            Case 0
                ' Row 100 is the last reachable row going forward. txtNoLast keeps the starting
                ' row so it can be restored when nothing further qualifies.
                If txtNo >= 100 Then Exit Sub
                txtNoLast = txtNo
                txtNo = txtNo + 1

11:
                ' A row is usable only if its row button is visible and its folder box is visible
                ' and not empty; otherwise the search keeps stepping. For example, from row 3 with
                ' rows 4 and 5 hidden and row 6 filled, txtNo ends at 6 and control goes to L1.
                If Form1_Commandi(txtNo).Visible = False Or Form1_Pt(txtNo).Text = "" Or Form1_Pt(txtNo).Visible = False Then
                    txtNo = txtNo + 1
                Else
                    GoTo L1
                End If

                If txtNo <= 100 Then GoTo 11
                ' No usable row up to 100, so the starting row is restored and the Option5 page
                ' holding it is selected. Pages hold 25 rows each, so row 30 selects Option5(1).
                txtNo = txtNoLast
                If txtNo >= 1 And txtNo <= 25 Then
                    Form1_Option5(0).Checked = True
                ElseIf txtNo >= 26 And txtNo <= 50 Then
                    Form1_Option5(1).Checked = True
                ElseIf txtNo >= 51 And txtNo <= 75 Then
                    Form1_Option5(2).Checked = True
                ElseIf txtNo >= 76 And txtNo <= 100 Then
                    Form1_Option5(3).Checked = True
                End If
                Exit Sub
            Case Else
                ' Row 1 is the lowest reachable row going backward, so this never steps onto row
                ' 0.
                If txtNo <= 1 Then Exit Sub
                txtNoLast = txtNo
                txtNo = txtNo - 1

12:
                ' Same usability test as the forward search, moving toward row 1.
                If Form1_Commandi(txtNo).Visible = False Or Form1_Pt(txtNo).Text = "" Or Form1_Pt(txtNo).Visible = False Then
                    txtNo = txtNo - 1
                Else
                    GoTo L0
                End If

                If txtNo >= 1 Then GoTo 12
                ' No usable row down to 1, so the starting row is restored and its page is
                ' selected, as in the forward case.
                txtNo = txtNoLast
                If txtNo >= 1 And txtNo <= 25 Then
                    Form1_Option5(0).Checked = True
                ElseIf txtNo >= 26 And txtNo <= 50 Then
                    Form1_Option5(1).Checked = True
                ElseIf txtNo >= 51 And txtNo <= 75 Then
                    Form1_Option5(2).Checked = True
                ElseIf txtNo >= 76 And txtNo <= 100 Then
                    Form1_Option5(3).Checked = True
                End If
                Exit Sub
' A backward hit also switches Option5 to the page holding the new row, so row 51 selects
' Option5(2). A forward hit goes straight to L1 without touching Option5.
L0:
                If txtNo >= 1 And txtNo <= 25 Then
                    Form1_Option5(0).Checked = True
                ElseIf txtNo >= 26 And txtNo <= 50 Then
                    Form1_Option5(1).Checked = True
                ElseIf txtNo >= 51 And txtNo <= 75 Then
                    Form1_Option5(2).Checked = True
                ElseIf txtNo >= 76 And txtNo <= 100 Then
                    Form1_Option5(3).Checked = True
                End If
        End Select

' Resets all 101 row markers, rows 0 to 100, to "*" before the current row is marked with "=".
L1:
        Dim kb As Integer
        For kb = 0 To 100
            Form1_Commandi(kb).Text = "*"
        Next kb

        ' A hidden row button ends the step without calling Chck.
        If Form1_Commandi(txtNo).Visible = False Then Exit Sub
        Form1_Commandi(txtNo).Text = "="
        Form1_Commandi(txtNo).Focus()
        ' For each checked column, Chck gets mode 0, the editor width plus 50, a folder box and
        ' that column's name box for the row. Columns Ib, Ic and Id take their folder from
        ' Form1_Sb(0), (1) or (2) when the matching Check4 box is ticked and the row is not 0.
        ' Every other case uses the row's own folder box Form1_Pt.
        If Form1_Option3(0).Checked = True Then
            Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ia(txtNo))
            ' lchck = 1 sends control back to label 20, which repeats the step from the current
            ' row; txtNoLast then becomes that row.
            If lchck = 1 Then GoTo 20
        End If

        If Form1_Option3(1).Checked = True Then
            If txtNo = 0 Or Form1_Check4(0).Checked = False Then
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ib(txtNo))
                If lchck = 1 Then GoTo 20
            Else
                Form1.Chck(0, RichText1.Width + 50, Form1_Sb(0), Form1_Ib(txtNo))
                If lchck = 1 Then GoTo 20
            End If
        End If

        If Form1_Option3(2).Checked = True Then
            If txtNo = 0 Or Form1_Check4(1).Checked = False Then
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ic(txtNo))
                If lchck = 1 Then GoTo 20
            Else
                Form1.Chck(0, RichText1.Width + 50, Form1_Sb(1), Form1_Ic(txtNo))
                If lchck = 1 Then GoTo 20
            End If
        End If

        If Form1_Option3(3).Checked = True Then
            If txtNo = 0 Or Form1_Check4(2).Checked = False Then
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Id(txtNo))
                If lchck = 1 Then GoTo 20
            Else
                Form1.Chck(0, RichText1.Width + 50, Form1_Sb(2), Form1_Id(txtNo))
                If lchck = 1 Then GoTo 20
            End If
        End If

        If Form1_Option3(4).Checked = True Then
            Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Oa(txtNo))
            If lchck = 1 Then GoTo 20
        End If

        If Form1_Option3(5).Checked = True Then
            Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ob(txtNo))
            If lchck = 1 Then GoTo 20
        End If

        If Form1_Option3(6).Checked = True Then
            Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Oc(txtNo))
            If lchck = 1 Then GoTo 20
        End If

        If Form1_Option3(7).Checked = True Then
            Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Od(txtNo))
            If lchck = 1 Then GoTo 20
        End If

        If Form1_Option3(8).Checked = True Then
            Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Oe(txtNo))
            If lchck = 1 Then GoTo 20
        End If

        If Form1_Option3(9).Checked = True Then
            Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Of(txtNo))
            If lchck = 1 Then GoTo 20
        End If

        If Form1_Option3(10).Checked = True Then
            Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Og(txtNo))
            If lchck = 1 Then GoTo 20
        End If

        ' Puts the caret back at slst, the position last clicked in the editor; Command2 resets
        ' slst to 0 on close.
        RichText1.SelectionStart = slst
        Me.BringToFront()
    End Sub


    ''' <summary>
    ''' Closes the editor and clears the current row's "=" marker. It returns the folder box to
    ''' read-only with folder browsing off, as leaving Command6's edit mode does. It then forgets
    ''' the caret position, hides this form and Form5, and brings Form1 forward.
    ''' </summary>
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Form1_Commandi(txtNo).Text = "*"
        Form4_Text2(0).BackColor = SystemColors.ControlLight
        Form4_Text2(0).ReadOnly = True
        Command6.Text = "6"
        Command7.Visible = False
        Command12.Visible = False
        Dir1.Visible = False
        Drive1.Visible = False
        slst = 0
        Me.Hide()
        Form5.Hide()
        ' Turning TopMost on and straight off raises Form1 above other windows without leaving it
        ' pinned on top.
        Form1.TopMost = True
        Form1.Show()
        Form1.TopMost = False
        CursorPS(Me)
    End Sub


    ''' <summary>
    ''' Saves RichText1 to the path in the two boxes. Case txtNo always matches its own selector, so
    ''' the block always runs. It puts into s1 the path Form1 currently holds for this row and
    ''' column, using the same folder choice as Command10_Click. The same path, or a new path with
    ''' no file, is written at once; an existing different file is overwritten only after msg10 is
    ''' answered Yes. Afterwards Text1 shows the file's last write time, size and read-only state.
    ''' </summary>
    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        On Error Resume Next
        Select Case txtNo
            Case txtNo
                If Form1_Option3(0).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Ia(txtNo).Text
                If Form1_Option3(1).Checked = True Then
                    If txtNo = 0 Or Form1_Check4(0).Checked = False Then
                        s1 = Form1_Pt(txtNo).Text & Form1_Ib(txtNo).Text
                    Else
                        s1 = Form1_Sb(0).Text & Form1_Ib(txtNo).Text
                    End If
                End If

                If Form1_Option3(2).Checked = True Then
                    If txtNo = 0 Or Form1_Check4(1).Checked = False Then
                        s1 = Form1_Pt(txtNo).Text & Form1_Ic(txtNo).Text
                    Else
                        s1 = Form1_Sb(1).Text & Form1_Ic(txtNo).Text
                    End If
                End If

                If Form1_Option3(3).Checked = True Then
                    If txtNo = 0 Or Form1_Check4(2).Checked = False Then
                        s1 = Form1_Pt(txtNo).Text & Form1_Id(txtNo).Text
                    Else
                        s1 = Form1_Sb(2).Text & Form1_Id(txtNo).Text
                    End If
                End If

                If Form1_Option3(4).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Oa(txtNo).Text
                If Form1_Option3(5).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Ob(txtNo).Text
                If Form1_Option3(6).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Oc(txtNo).Text
                If Form1_Option3(7).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Od(txtNo).Text
                If Form1_Option3(8).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Oe(txtNo).Text
                If Form1_Option3(9).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Of(txtNo).Text
                If Form1_Option3(10).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Og(txtNo).Text
        End Select

        ' From here on errors jump to L0, which reports msg11 and puts Fstart back into the
        ' editor.
        On Error GoTo L0
        ' Path unchanged, so the row's own file is overwritten without asking.
        If Form4_Text2(0).Text & Form4_Text2(1).Text = s1 Then
            Dim sw As StreamWriter
            ' Append is False, so the file is replaced, and WriteLine adds one line break after
            ' the editor text.
            sw = New StreamWriter(Form4_Text2(0).Text & Form4_Text2(1).Text, False, System.Text.Encoding.GetEncoding("shift_jis"))
            sw.WriteLine(RichText1.Text)
            sw.Close()
            Command1.Visible = False
            Command3.Visible = False
            Command5.Visible = False
            Text1.Visible = True
            ' ChgTxt copies the new folder and name into Form1's row only after the file has been
            ' written.
            ChgTxt()
        Else
            ' New name with no file there yet: write it and refresh Form1's file list so the new
            ' file appears.
            If System.IO.File.Exists(Form4_Text2(0).Text & Form4_Text2(1).Text) = False Then
                Dim sw As StreamWriter
                sw = New StreamWriter(Form4_Text2(0).Text & Form4_Text2(1).Text, False, System.Text.Encoding.GetEncoding("shift_jis"))
                sw.WriteLine(RichText1.Text)
                sw.Close()
                Command1.Visible = False
                Command3.Visible = False
                Command5.Visible = False
                Text1.Visible = True
                ChgTxt()
                Form1.File1.Refresh()
            Else
                CursorPS(Me)
                ' The target already exists and is not this row's file. It is overwritten only on
                ' Yes; on No nothing is written and the row keeps its old path.
                rt = MsgBox(msg10, vbYesNo)
                If rt = vbYes Then
                    Dim sw As StreamWriter
                    sw = New StreamWriter(Form4_Text2(0).Text & Form4_Text2(1).Text, False, System.Text.Encoding.GetEncoding("shift_jis"))
                    sw.WriteLine(RichText1.Text)
                    sw.Close()
                    Command1.Visible = False
                    Command3.Visible = False
                    Command5.Visible = False
                    Text1.Visible = True
                    ChgTxt()
                Else
                End If
            End If
        End If

        ' The info is read after the save attempt, whether or not anything was written.
        Dim dInfo As IO.FileInfo = New IO.FileInfo(Form4_Text2(0).Text & Form4_Text2(1).Text)
        Dim st As String
        If (dInfo.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
            st = "Read Only"
        Else
            st = "Read/Write"
        End If

        ' "###,###,###" groups the size in thousands, so 1234567 bytes shows as 1,234,567.
        Text1.Text = "Last Modified : " & dInfo.LastWriteTime() & vbCrLf &
                    "Data Size : " & Format(dInfo.Length, "###,###,###") & " bytes  " & st
        Exit Sub
' On a write failure the editor text is replaced by the shared Fstart, and the save and undo
' buttons are hidden again.
L0:
        CursorPS(Me)
        rt = MsgBox(msg11, vbOKOnly, "Wright Error")
        RichText1.Text = Fstart
        Command1.Visible = False
        Command3.Visible = False
        Command5.Visible = False
        Text1.Visible = True
    End Sub


    ''' <summary>
    ''' Works like Command1_Click but moves the file. Before writing the new path it deletes the
    ''' file at s1, the path Form1 holds for this row, so a changed name renames the file with the
    ''' edited contents. For an existing target the question is msg14. Form1's file list is
    ''' refreshed after that question whatever the answer.
    ''' </summary>
    Private Sub Command5_Click(sender As Object, e As EventArgs) Handles Command5.Click
        Select Case txtNo
            Case txtNo
                If Form1_Option3(0).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Ia(txtNo).Text
                If Form1_Option3(1).Checked = True Then
                    If txtNo = 0 Or Form1_Check4(0).Checked = False Then
                        s1 = Form1_Pt(txtNo).Text & Form1_Ib(txtNo).Text
                    Else
                        s1 = Form1_Sb(0).Text & Form1_Ib(txtNo).Text
                    End If
                End If

                If Form1_Option3(2).Checked = True Then
                    If txtNo = 0 Or Form1_Check4(1).Checked = False Then
                        s1 = Form1_Pt(txtNo).Text & Form1_Ic(txtNo).Text
                    Else
                        s1 = Form1_Sb(1).Text & Form1_Ic(txtNo).Text
                    End If
                End If

                If Form1_Option3(3).Checked = True Then
                    If txtNo = 0 Or Form1_Check4(2).Checked = False Then
                        s1 = Form1_Pt(txtNo).Text & Form1_Id(txtNo).Text
                    Else
                        s1 = Form1_Sb(2).Text & Form1_Id(txtNo).Text
                    End If
                End If

                If Form1_Option3(4).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Oa(txtNo).Text
                If Form1_Option3(5).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Ob(txtNo).Text
                If Form1_Option3(6).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Oc(txtNo).Text
                If Form1_Option3(7).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Od(txtNo).Text
                If Form1_Option3(8).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Oe(txtNo).Text
                If Form1_Option3(9).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Of(txtNo).Text
                If Form1_Option3(10).Checked = True Then s1 = Form1_Pt(txtNo).Text & Form1_Og(txtNo).Text
        End Select

        On Error GoTo L0
        If Form4_Text2(0).Text & Form4_Text2(1).Text = s1 Then
            ' Same path, so the file is deleted and then created again with the editor text.
            If System.IO.File.Exists(s1) Then Kill(s1)
            Dim sw As StreamWriter
            sw = New StreamWriter(Form4_Text2(0).Text & Form4_Text2(1).Text, False, System.Text.Encoding.GetEncoding("shift_jis"))
            sw.WriteLine(RichText1.Text)
            sw.Close()
            Command1.Visible = False
            Command3.Visible = False
            Command5.Visible = False
            Text1.Visible = True
            ChgTxt()

        Else
            If System.IO.File.Exists(Form4_Text2(0).Text & Form4_Text2(1).Text) = False Then
                ' The old file is deleted and the new name is created, which amounts to a rename
                ' plus a save.
                If System.IO.File.Exists(s1) Then Kill(s1)
                Dim sw As StreamWriter
                sw = New StreamWriter(Form4_Text2(0).Text & Form4_Text2(1).Text, False, System.Text.Encoding.GetEncoding("shift_jis"))
                sw.WriteLine(RichText1.Text)
                sw.Close()
                Command1.Visible = False
                Command3.Visible = False
                Command5.Visible = False
                Text1.Visible = True
                ChgTxt()
                Form1.File1.Refresh()

            Else
                CursorPS(Me)
                rt = MsgBox(msg14, vbYesNo)
                If rt = vbYes Then
                    ' On Yes the row's old file is deleted and the existing target is overwritten.
                    ' On No both files stay as they are.
                    If System.IO.File.Exists(s1) Then Kill(s1)
                    Dim sw As StreamWriter
                    sw = New StreamWriter(Form4_Text2(0).Text & Form4_Text2(1).Text, False, System.Text.Encoding.GetEncoding("shift_jis"))
                    sw.WriteLine(RichText1.Text)
                    sw.Close()
                    Command1.Visible = False
                    Command3.Visible = False
                    Command5.Visible = False
                    Text1.Visible = True
                    ChgTxt()
                Else
                End If
                Form1.File1.Refresh()
            End If
        End If

        Dim dInfo As IO.FileInfo = New IO.FileInfo(Form4_Text2(0).Text & Form4_Text2(1).Text)
        Dim st As String
        If (dInfo.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
            st = "Read Only"
        Else
            st = "Read/Write"
        End If
        Text1.Text = "Last Modified : " & dInfo.LastWriteTime() & vbCrLf &
                    "Data Size : " & Format(dInfo.Length, "###,###,###") & " bytes  " & st

        Exit Sub
L0:
        CursorPS(Me)
        rt = MsgBox(msg11, vbOKOnly, "Wright Error")
        RichText1.Text = Fstart
        Command1.Visible = False
        Command3.Visible = False
        Command5.Visible = False
        Text1.Visible = True
    End Sub


    ''' <summary>
    ''' Undo followed by ClearUndo gives a single level of undo: a second click does nothing until
    ''' the text is edited again.
    ''' </summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles Command3.Click
        If RichText1.CanUndo Then
            RichText1.Undo()
            RichText1.ClearUndo()
        End If
    End Sub


    ''' <summary>
    ''' Writing the text back into the control drops any per-character formatting. The whole editor
    ''' then gets a 9-point font named by Form1's Option6 choice, and the space-checker count in
    ''' Text3 is reset.
    ''' </summary>
    Private Sub Command15_Click(sender As Object, e As EventArgs) Handles Command15.Click
        s1 = RichText1.Text
        RichText1.Text = s1
        If Form1_Option6(0).Checked Then
            RichText1.Font = New Font("ＭＳ 明朝", 9)
        Else
            RichText1.Font = New Font("MS Mincho", 9)
        End If
        RichText1.Refresh()
        Text3.Text = "0"
    End Sub


    ''' <summary>
    ''' Deletes the current file after an OK on msg13. The text is first put on the clipboard, then
    ''' the file and the editor are cleared and Form1's name box for the active column is emptied.
    ''' For the input column of a row above 0, the row's folder box and check box are also hidden.
    ''' The editor then steps back one row through Command10_Click, and it closes through Command2
    ''' when the current row's folder box is hidden.
    ''' </summary>
    Private Sub Command13_Click(sender As Object, e As EventArgs) Handles Command13.Click
        CursorPS(Me)
        rt = MsgBox(msg13, vbOKCancel, "Delete !")
        If rt = vbCancel Then Exit Sub
        s1 = Form4_Text2(0).Text & Form4_Text2(1).Text
        ' Clipboard.SetText does not accept an empty string, so an empty editor just leaves the
        ' clipboard cleared.
        Clipboard.Clear()
        If RichText1.Text <> "" Then Clipboard.SetText(RichText1.Text)
        If System.IO.File.Exists(s1) Then Kill(s1)
        RichText1.Text = ""

        If Form1_Option3(0).Checked = True Then
            Form1_Ia(txtNo).Text = ""
            If txtNo > 0 Then
                Form1_Pt(txtNo).Visible = False
                Form1_Checki(txtNo).Visible = False
                ToolTip1.SetToolTip(Form1_Checki(txtNo), "")
            End If
        End If
        If Form1_Option3(1).Checked = True Then Form1_Ib(txtNo).Text = ""
        If Form1_Option3(2).Checked = True Then Form1_Ic(txtNo).Text = ""
        If Form1_Option3(3).Checked = True Then Form1_Id(txtNo).Text = ""
        If Form1_Option3(4).Checked = True Then Form1_Oa(txtNo).Text = ""
        If Form1_Option3(5).Checked = True Then Form1_Ob(txtNo).Text = ""
        If Form1_Option3(6).Checked = True Then Form1_Oc(txtNo).Text = ""
        If Form1_Option3(7).Checked = True Then Form1_Od(txtNo).Text = ""
        If Form1_Option3(8).Checked = True Then Form1_Oe(txtNo).Text = ""
        If Form1_Option3(9).Checked = True Then Form1_Of(txtNo).Text = ""
        If Form1_Option3(10).Checked = True Then Form1_Og(txtNo).Text = ""
        Form1.File1.Refresh()

        ' Passing 0 as the sender matches neither step button, so index stays -1 and the backward
        ' branch runs.
        Command10_Click(0, Nothing)
        ' If no earlier row was usable, txtNo is back on the deleted row. For the input column
        ' that row's folder box was hidden above, so the editor closes.
        If Form1_Pt(txtNo).Visible = False Then Command2.PerformClick()
        CursorPS(Me)
    End Sub


    ''' <summary>
    ''' The left button calls Form1.Chck with mode 1 for the active column, passing the same folder
    ''' and name boxes that Command10_Click passes with mode 0; lchck is not checked here. The right
    ''' button rewrites the editor text: every lone CR, lone LF and LF-CR pair becomes CR-LF, and
    ''' then every tab becomes four spaces.
    ''' </summary>
    Private Sub Command4_MouseDown(sender As Object, e As MouseEventArgs) Handles Command4.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Command4.BackColor = SystemColors.Control
            If Form1_Option3(0).Checked = True Then
                Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ia(txtNo))
            End If
            If Form1_Option3(1).Checked = True Then
                If txtNo = 0 Or Form1_Check4(0).Checked = False Then
                    Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ib(txtNo))
                Else
                    Form1.Chck(1, RichText1.Width + 50, Form1_Sb(0), Form1_Ib(txtNo))
                End If
            End If

            If Form1_Option3(2).Checked = True Then
                If txtNo = 0 Or Form1_Check4(1).Checked = False Then
                    Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ic(txtNo))
                Else
                    Form1.Chck(1, RichText1.Width + 50, Form1_Sb(1), Form1_Ic(txtNo))
                End If
            End If

            If Form1_Option3(3).Checked = True Then
                If txtNo = 0 Or Form1_Check4(2).Checked = False Then
                    Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Id(txtNo))
                Else
                    Form1.Chck(1, RichText1.Width + 50, Form1_Sb(2), Form1_Id(txtNo))
                End If
            End If

            If Form1_Option3(4).Checked = True Then
                Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Oa(txtNo))
            End If

            If Form1_Option3(5).Checked = True Then
                Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ob(txtNo))
            End If

            If Form1_Option3(6).Checked = True Then
                Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Oc(txtNo))
            End If

            If Form1_Option3(7).Checked = True Then
                Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Od(txtNo))
            End If

            If Form1_Option3(8).Checked = True Then
                Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Oe(txtNo))
            End If

            If Form1_Option3(9).Checked = True Then
                Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Of(txtNo))
            End If

            If Form1_Option3(10).Checked = True Then
                Form1.Chck(1, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Og(txtNo))
            End If
            RichText1.Refresh()


        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The first pass splits the text on CR. A CR preceded by LF drops that LF, a CR
            ' followed by LF drops the LF after it, and a lone CR is simply dropped; each piece is
            ' appended behind a CRLF. The loop stops once the next CR is at position 1 or 2, and
            ' the rest is appended unchanged. For "ab" CRLF "cd" CR "ef" the pieces are ab, cd and
            ' ef, giving "ab" CRLF "cd" CRLF "ef".
            s1 = RichText1.Text
            s2 = ""
            nPos = InStr(s1, vbCr)
            While nPos > 2
                If Mid(s1, nPos - 1, 1) = vbLf Then
                    s2 = s2 + vbCrLf + Strings.Left(s1, nPos - 2)
                    s1 = Mid(s1, nPos + 1)
                ElseIf (Mid(s1, nPos + 1, 1) = vbLf) Then
                    s2 = s2 + vbCrLf + Strings.Left(s1, nPos - 1)
                    s1 = Mid(s1, nPos + 2)
                Else
                    s2 = s2 + vbCrLf + Strings.Left(s1, nPos - 1)
                    s1 = Mid(s1, nPos + 1)
                End If
                nPos = InStr(s1, vbCr)
            End While
            s2 = s2 + vbCrLf + s1
            ' Mid from position 3 drops the leading CRLF added before the first piece.
            s2 = Mid(s2, 3, Len(s2) - 2)
            s1 = s2
            s2 = ""

            ' The second pass does the same on LF: CRLF pairs from the first pass come out
            ' unchanged, and any LF left without a CR gains one.
            nPos = InStr(s1, vbLf)
            While nPos > 2
                If Mid(s1, nPos - 1, 1) = vbCr Then
                    s2 = s2 + vbCrLf + Strings.Left(s1, nPos - 2)
                    s1 = Mid(s1, nPos + 1)
                ElseIf (Mid(s1, nPos + 1, 1) = vbCr) Then
                    s2 = s2 + vbCrLf + Strings.Left(s1, nPos - 1)
                    s1 = Mid(s1, nPos + 2)
                Else
                    s2 = s2 + vbCrLf + Strings.Left(s1, nPos - 1)
                    s1 = Mid(s1, nPos + 1)
                End If
                nPos = InStr(s1, vbLf)
            End While
            s2 = s2 + vbCrLf + s1
            s2 = Mid(s2, 3, Len(s2) - 2)

            ' The text is read back from the control, so the tab pass works on the text as
            ' RichText1 returns it.
            RichText1.Text = s2
            s1 = RichText1.Text

            Dim i As Integer
            i = 1
            ' Each tab becomes exactly four spaces whatever its column, so "a" tab "b" becomes "a
            ' b". Command14 does the same with a chosen number of spaces.
            Do
                s2 = Mid(s1, i, Len(vbTab))
                ch = s2 Like vbTab
                If ch Then
                    s1 = Mid(s1, 1, i - 1) & "    " & Mid(s1, i + Len(vbTab), Len(s1) - i - Len(vbTab) + 1)
                End If
                i = i + 1
            Loop While i < Len(s1)
            RichText1.Text = s1
            RichText1.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Copies the whole editor text. An empty editor leaves the clipboard cleared, since SetText
    ''' does not take an empty string.
    ''' </summary>
    Private Sub Command16_Click(sender As Object, e As EventArgs) Handles Command16.Click
        Clipboard.Clear()
        If RichText1.Text <> "" Then Clipboard.SetText(RichText1.Text)
    End Sub


    ''' <summary>
    ''' Prints the editor text in 10-point "ＭＳ Ｐゴシック". The text, the read position and the font are
    ''' held in shared variables because Print raises Pd_PrintPage once per page, and each page
    ''' continues from where the previous one stopped.
    ''' </summary>
    Private Sub Command8_Click(sender As Object, e As EventArgs) Handles Command8.Click
        printingText = RichText1.Text
        printingPosition = 0

        ' 印刷用のフォント情報を指定
        printFont = New Font("ＭＳ Ｐゴシック", 10)

        Dim pd As New PrintDocument()
        AddHandler pd.PrintPage, New PrintPageEventHandler(AddressOf Pd_PrintPage)
        pd.Print()
    End Sub

    ''' <summary>
    ''' Fills one page with lines taken from printingText, starting at printingPosition. A line ends
    ''' at an LF, which is consumed. It also ends when the next character would make it wider than
    ''' the margins, and that character is left to start the next line. With margins about 40
    ''' characters wide, a 50-character line prints as 40 characters and then 10.
    ''' </summary>
    Private Sub Pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        ' 印刷対象のテキストの先頭を示す文字列を設定（CRをLFに揃える）
        If printingPosition = 0 Then
            ' Only the first page converts CRLF and then lone CR to LF, so every line break is a
            ' single LF afterwards; later pages continue on the converted text.
            printingText = printingText.Replace(vbCrLf, vbLf)
            printingText = printingText.Replace(vbCr, vbLf)
        End If

        ' 最初の行のDrawStringの描画位置の座標設定
        Dim x As Integer = e.MarginBounds.Left
        Dim y As Integer = e.MarginBounds.Top

        ' 印刷対象の文字列がなくなるか、印刷領域の下辺に来るまでDrawStringを行う
        While e.MarginBounds.Bottom > y + printFont.Height AndAlso printingPosition < printingText.Length
            ' sText collects one printed line.
            Dim sText As String = ""
            While True
                ' 印刷文字が改行でなかったら取得した文字列に取り込む
                If printingPosition >= printingText.Length OrElse printingText(printingPosition) = vbLf Then
                    printingPosition += 1
                    Exit While
                End If
                sText &= printingText(printingPosition)

                ' 印刷する文字列が印刷領域の横幅を超えていた場合、末尾の文字を削除して終了
                If e.Graphics.MeasureString(sText, printFont).Width > e.MarginBounds.Width Then
                    ' The character that overflowed is dropped from sText, but printingPosition is
                    ' not advanced, so it starts the next line.
                    sText = sText.Substring(0, sText.Length - 1)
                    Exit While
                End If

                printingPosition += 1
            End While

            ' 取得した文字列をDrawString
            e.Graphics.DrawString(sText, printFont, Brushes.Black, x, y)

            ' 次の行のY座標設定
            y += printFont.GetHeight(e.Graphics)
        End While

        If printingPosition >= printingText.Length Then
            ' 印刷対象のテキストがすべて印刷された場合
            ' 印刷物を排出して、次の印刷のために特定の変数を初期化
            e.HasMorePages = False
            ' The position goes back to 0, so the next print starts from the top and converts line
            ' breaks again.
            printingPosition = 0
        Else
            ' テキストが印刷用紙からあふれる場合
            ' 現在印刷中のページとは別の新しいページを印刷情報に追加
            e.HasMorePages = True
        End If
    End Sub


    ''' <summary>
    ''' Shows Form5 and gives both of its rich text boxes a 9-point font chosen as in Command15. It
    ''' then flips each box's LanguageOption: AutoFont plus DualFont becomes UIFonts, and any other
    ''' value becomes AutoFont plus DualFont, so repeated clicks alternate.
    ''' </summary>
    Private Sub Command11_Click(sender As Object, e As EventArgs) Handles Command11.Click
        Form5.Show()
        If Form1_Option6(0).Checked Then
            Form5.RichText1.Font = New Font("ＭＳ 明朝", 9)
            Form5.RichText2.Font = New Font("ＭＳ 明朝", 9)
        Else
            Form5.RichText1.Font = New Font("MS Mincho", 9)
            Form5.RichText2.Font = New Font("MS Mincho", 9)
        End If

        If Form5.RichText1.LanguageOption = (RichTextBoxLanguageOptions.AutoFont Or RichTextBoxLanguageOptions.DualFont) Then
            Form5.RichText1.LanguageOption = RichTextBoxLanguageOptions.UIFonts
        Else
            Form5.RichText1.LanguageOption = RichTextBoxLanguageOptions.AutoFont Or RichTextBoxLanguageOptions.DualFont
        End If

        If Form5.RichText2.LanguageOption = (RichTextBoxLanguageOptions.AutoFont Or RichTextBoxLanguageOptions.DualFont) Then
            Form5.RichText2.LanguageOption = RichTextBoxLanguageOptions.UIFonts
        Else
            Form5.RichText2.LanguageOption = RichTextBoxLanguageOptions.AutoFont Or RichTextBoxLanguageOptions.DualFont
        End If

        Form5.RichText1.Refresh()
        Form5.RichText2.Refresh()
        CursorPS(Me)
    End Sub


    ''' <summary>
    ''' Replaces every tab in the editor with the number of spaces given in Combo1, held in sp. The
    ''' text is consumed from the left, copying what comes before each tab and then sp. With Combo1
    ''' at 2, "a" tab "b" tab becomes "a  b  ". These local s1 and s2 hide the shared variables of
    ''' the same names, which this handler leaves alone.
    ''' </summary>
    Private Sub Command14_Click(sender As Object, e As EventArgs) Handles Command14.Click
        Dim i As Integer
        Dim sp, s1, s2 As String
        Dim x As Long
        sp = ""
        For i = 1 To Combo1.Text
            sp = sp & " "
        Next
        s2 = ""
        s1 = RichText1.Text
        x = InStr(1, s1, vbTab)
        ' No tab at all, so the text is written back unchanged.
        If x = 0 Then
            s2 = s1
            GoTo 20
        End If
10:
        ' A tab at the very start adds only spaces; otherwise the text before the tab comes first.
        ' Either way s1 continues after the tab.
        If x = 1 Then
            s2 = s2 & sp
            s1 = Mid(s1, 2)
        Else
            s2 = s2 & Mid(s1, 1, x - 1) & sp
            s1 = Mid(s1, x + 1)
        End If
        x = InStr(1, s1, vbTab)
        If x = 0 Then
            s2 = s2 & Mid(s1, 1)
            GoTo 20
        End If
        If x > 0 Then GoTo 10
20:
        RichText1.Text = s2
        RichText1.Refresh()
    End Sub

    ''' <summary>
    ''' Moves the caret in both path boxes: the left button to their ends, the right button to their
    ''' starts. The middle button moves the folder box caret 20 characters on and puts the name box
    ''' caret at half the name's length. The division gives a Double that is rounded to even on
    ''' assignment, so a 9-character name gives 4 and an 11-character name gives 6.
    ''' </summary>
    Private Sub Command9_MouseDown(sender As Object, e As MouseEventArgs) Handles Command9.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Form4_Text2(0).SelectionStart = Len(Form4_Text2(0).Text)
            Form4_Text2(1).SelectionStart = Len(Form4_Text2(1).Text)

        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            Form4_Text2(0).SelectionStart = 0
            Form4_Text2(1).SelectionStart = 0

        ElseIf e.Button = System.Windows.Forms.MouseButtons.Middle Then
            Form4_Text2(0).SelectionStart = Form4_Text2(0).SelectionStart + 20
            Form4_Text2(1).SelectionStart = Len(Form4_Text2(1).Text) / 2
        End If
    End Sub

    ''' <summary>
    ''' Toggles folder edit mode, with Command6's caption serving as the flag. In "5", edit mode,
    ''' the folder box turns pale yellow and becomes editable, and the folder tools Command7,
    ''' Command12, Dir1 and Drive1 are shown. "6" returns to read-only with those tools hidden.
    ''' Text2_Click and Command7_MouseDown test for "5", and Command2 and Text2_Click reset the
    ''' caption to "6".
    ''' </summary>
    Private Sub Command6_Click(sender As Object, e As EventArgs) Handles Command6.Click
        If Command6.Text = "6" Then
            Command6.Text = "5"
            Form4_Text2(0).BackColor = Color.FromArgb(255, 255, 192)
            Form4_Text2(0).ReadOnly = False
            Command7.Visible = True
            Command12.Visible = True
            Dir1.Visible = True
            Drive1.Visible = True
        Else
            Command6.Text = "6"
            Form4_Text2(0).BackColor = SystemColors.ControlLight
            Form4_Text2(0).ReadOnly = True
            Command7.Visible = False
            Command12.Visible = False
            Dir1.Visible = False
            Drive1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Switches the editor between the input column and one output column. From the input column,
    ''' Form1.Combo1 picks the output column: "a" to "g" select Option3(4) to Option3(10), and that
    ''' column is passed to Form1.Chck. If Combo1 holds anything else, Option3(4) is left checked
    ''' and Chck is not called. From any other column it returns to the input column Ia.
    ''' </summary>
    Private Sub Command17_Click(sender As Object, e As EventArgs) Handles Command17.Click
        If Form1_Option3(0).Checked Then
            Form1_Option3(4).Checked = True
            If Form1.Combo1.Text = "a" Then
                Form1_Option3(4).Checked = True
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Oa(txtNo))
            ElseIf Form1.Combo1.Text = "b" Then
                Form1_Option3(5).Checked = True
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ob(txtNo))
            ElseIf Form1.Combo1.Text = "c" Then
                Form1_Option3(6).Checked = True
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Oc(txtNo))
            ElseIf Form1.Combo1.Text = "d" Then
                Form1_Option3(7).Checked = True
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Od(txtNo))
            ElseIf Form1.Combo1.Text = "e" Then
                Form1_Option3(8).Checked = True
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Oe(txtNo))
            ElseIf Form1.Combo1.Text = "f" Then
                Form1_Option3(9).Checked = True
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Of(txtNo))
            ElseIf Form1.Combo1.Text = "g" Then
                Form1_Option3(10).Checked = True
                Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Og(txtNo))
            End If
        Else
            Form1_Option3(0).Checked = True
            Form1.Chck(0, RichText1.Width + 50, Form1_Pt(txtNo), Form1_Ia(txtNo))
        End If
    End Sub

    ''' <summary>
    ''' Sets the box's full text as its tooltip and shows the save and undo buttons. Focus0 is set
    ''' to 0 here and to -1 when the editor text changes.
    ''' </summary>
    Private Sub Text2_TextChanged(sender As Object, e As EventArgs)
        Dim index As Integer = -1
        Dim i As Integer
        For i = 0 To Form4_Text2.Length - 1
            If Form4_Text2(i).Equals(sender) Then
                index = i
                Exit For
            End If
        Next

        ToolTip1.SetToolTip(Form4_Text2(index), Form4_Text2(index).Text)
        Command1.Visible = True
        Command3.Visible = True
        Command5.Visible = True
        Text1.Visible = False
        Focus0 = 0
    End Sub

    ''' <summary>
    ''' In folder edit mode, a click on the folder box takes Dir1's path and adds a trailing
    ''' backslash unless it already ends in one, so D:\work becomes D:\work\ while D:\ stays as it
    ''' is. It then leaves edit mode as Command6 would.
    ''' </summary>
    Private Sub Text2_Click(sender As Object, e As EventArgs)
        Dim index As Integer = -1
        Dim i As Integer
        For i = 0 To Form4_Text2.Length - 1
            If Form4_Text2(i).Equals(sender) Then
                index = i
                Exit For
            End If
        Next
        If Command6.Text = "5" And index = 0 Then
            fp = Len(Dir1.Path)
            If Mid(Dir1.Path, fp, 1) = "\" Then
                Form4_Text2(0).Text = Dir1.Path
            Else
                Form4_Text2(0).Text = Dir1.Path & "\"
            End If
            Command6.Text = "6"
            Form4_Text2(0).BackColor = SystemColors.ControlLight
            Form4_Text2(0).ReadOnly = True
            Command7.Visible = False
            Command12.Visible = False
            Dir1.Visible = False
            Drive1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' When insMode is 0, each key in the name box first selects the character after the caret, so
    ''' the typed character replaces it rather than being inserted.
    ''' </summary>
    Private Sub Text2_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim index As Integer = -1
        Dim i As Integer
        For i = 0 To Form4_Text2.Length - 1
            If Form4_Text2(i).Equals(sender) Then
                index = i
                Exit For
            End If
        Next

        If index = 1 And insMode = 0 Then Form4_Text2(1).SelectionLength = 1
    End Sub

    Private Sub Command7_MouseDown(sender As Object, e As MouseEventArgs) Handles Command7.MouseDown

        ' Works only in folder edit mode. The left button asks for a name, creates that folder
        ' under Dir1's path and makes it the current directory. The right button asks for a name
        ' and deletes that folder, with its contents, through Scripting.FileSystemObject. An empty
        ' answer skips the work. Errors go to L1, which reports error 75 with msg07 and then
        ' resumes with the statement after the one that failed.
        Dim FS = CreateObject("Scripting.FileSystemObject")
        On Error GoTo L1
        If Command6.Text = "5" Then
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                ' 作成フォルダ名の取得
                s = InputBox(msg32, msg33, msg34)
                If s = "" Then
                    GoTo L0
                End If

                fp = Len(Dir1.Path)
                If Mid(Dir1.Path, fp, 1) = "\" Then
                    ' A backslash goes between path and name unless the path already ends in one,
                    ' so D:\data and "new" give D:\data\new.
                    MkDir(Dir1.Path & s)
                    ChDir(Dir1.Path & s)
                Else
                    MkDir(Dir1.Path & "\" & s)
                    ChDir(Dir1.Path & "\" & s)
                End If
                Drive1.Refresh()
                Dir1.Refresh()

            ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
                ' 削除フォルダ名の取得
                s = InputBox(msg35, msg36)
                If s = "" Then
                    GoTo L0
                End If
                fp = Len(Dir1.Path)
                If Mid(Dir1.Path, fp, 1) = "\" Then
                    FS.DeleteFolder(Dir1.Path & s)
                Else
                    FS.DeleteFolder(Dir1.Path & "\" & s)
                End If
                FS = Nothing
                Drive1.Refresh()
                Dir1.Refresh()
            End If
        End If
L0:
10:
        FS = Nothing
        Exit Sub
L1:
        ' Error 75 is Visual Basic's path or file access error. Any other error resumes without a
        ' message.
        If Err.Number = 75 Then    ' ファイルアクセスエラーの場合
            MsgBox(msg07, MsgBoxStyle.Exclamation)
        End If
        Resume Next
        FS = Nothing
    End Sub

    ''' <summary>
    ''' Rewrites the editor text as plain text and sets a 9-point font, "ＭＳ 明朝" or Courier New
    ''' depending on Form1's Option6, then refreshes the drive and folder lists.
    ''' </summary>
    Private Sub Command12_Click(sender As Object, e As EventArgs) Handles Command12.Click
        s1 = RichText1.Text
        RichText1.Text = s1
        If Form1_Option6(0).Checked Then
            RichText1.Font = New Font("ＭＳ 明朝", 9)
        Else
            RichText1.Font = New Font("Courier New", 9)
        End If
        RichText1.Refresh()
        Drive1.Refresh()
        Dir1.Refresh()
    End Sub

    ''' <summary>
    ''' Not flips the shared insMode on each Insert key, switching Text2_KeyPress between overtype,
    ''' at 0, and insert.
    ''' </summary>
    Private Sub Form4_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Insert Then insMode = Not insMode
    End Sub


    ''' <summary>
    ''' Any edit shows the save and undo buttons and hides the file info until the next save.
    ''' </summary>
    Private Sub RichText1_TextChanged(sender As Object, e As EventArgs) Handles RichText1.TextChanged
        Command1.Visible = True
        Command3.Visible = True
        Command5.Visible = True
        Text1.Visible = False
        Focus0 = -1
    End Sub

    ''' <summary>
    ''' Copies the saved folder and name back into Form1's row txtNo for the active column; row 0 is
    ''' never changed here. For the input column it also names the output files. Unless
    ''' Form1_Option1(2) is ticked, it finds the last dot before the input name's final character.
    ''' Each output column whose row-0 box is non-empty then gets the stem up to that dot plus "ota"
    ''' to "otg". Case txtNo always matches, so the block always runs.
    ''' </summary>
    Public Sub ChgTxt()
        ' For the input column, the row's folder box takes the folder path and the row's check box
        ' is cleared.
        If txtNo > 0 And Form1_Option3(0).Checked Then
            Form1_Pt(txtNo).Text = Form4_Text2(0).Text
            Form1_Checki(txtNo).Checked = False
        End If

        Select Case txtNo
            Case txtNo
                If Form1_Option3(0).Checked Then
                    If txtNo > 0 Then Form1_Ia(txtNo).Text = Form4_Text2(1).Text
                    If Form1_Option1(2).Checked Then
                        Exit Sub
                    Else
                        ' Scans from the next-to-last character back to the first. With no dot, or
                        ' for row 0, no output names are set and control falls through.
                        fp = Len(Form1_Ia(txtNo).Text)
                        Dim i As Integer
                        For i = 1 To fp - 1
                            If txtNo > 0 And Mid(Form1_Ia(txtNo).Text, fp - i, 1) = "." Then
                                If Form1_Oa(0).Text <> "" Then
                                    ' For "run1.dat" the dot is the 5th of 8 characters, so the
                                    ' stem is "run1." and this gives "run1.ota".
                                    Form1_Oa(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i) & "ota"
                                End If
                                If Form1_Ob(0).Text <> "" Then
                                    Form1_Ob(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i) & "otb"
                                End If
                                If Form1_Oc(0).Text <> "" Then
                                    Form1_Oc(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i) & "otc"
                                End If
                                If Form1_Od(0).Text <> "" Then
                                    Form1_Od(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i) & "otd"
                                End If
                                If Form1_Oe(0).Text <> "" Then
                                    Form1_Oe(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i) & "ote"
                                End If
                                If Form1_Of(0).Text <> "" Then
                                    Form1_Of(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i) & "otf"
                                End If
                                If Form1_Og(0).Text <> "" Then
                                    Form1_Og(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i) & "otg"
                                End If
                                ' If a derived name equals the input name, as with an input of
                                ' "run1.ota", every output name is rebuilt with an x before the
                                ' dot. That gives "run1x.ota", which no longer matches the input.
                                If Form1_Oa(txtNo).Text = Form1_Ia(txtNo).Text Or
                                Form1_Ob(txtNo).Text = Form1_Ia(txtNo).Text Or
                                Form1_Oc(txtNo).Text = Form1_Ia(txtNo).Text Or
                                Form1_Od(txtNo).Text = Form1_Ia(txtNo).Text Or
                                Form1_Oe(txtNo).Text = Form1_Ia(txtNo).Text Or
                                Form1_Of(txtNo).Text = Form1_Ia(txtNo).Text Or
                                Form1_Og(txtNo).Text = Form1_Ia(txtNo).Text Then
                                    If Form1_Oa(0).Text <> "" Then
                                        Form1_Oa(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i - 1) & "x.ota"
                                    End If
                                    If Form1_Ob(0).Text <> "" Then
                                        Form1_Ob(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i - 1) & "x.otb"
                                    End If
                                    If Form1_Oc(0).Text <> "" Then
                                        Form1_Oc(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i - 1) & "x.otc"
                                    End If
                                    If Form1_Od(0).Text <> "" Then
                                        Form1_Od(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i - 1) & "x.otd"
                                    End If
                                    If Form1_Oe(0).Text <> "" Then
                                        Form1_Oe(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i - 1) & "x.ote"
                                    End If
                                    If Form1_Of(0).Text <> "" Then
                                        Form1_Of(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i - 1) & "x.otf"
                                    End If
                                    If Form1_Og(0).Text <> "" Then
                                        Form1_Og(txtNo).Text = Mid(Form1_Ia(txtNo).Text, 1, fp - i - 1) & "x.otg"
                                    End If
                                End If
                                Exit Sub
                            End If
                        Next i
                    End If
                End If

                ' For the other columns only the name box is copied, and only for rows above 0.
                If Form1_Option3(1).Checked And txtNo > 0 Then Form1_Ib(txtNo).Text = Form4_Text2(1).Text
                If Form1_Option3(2).Checked And txtNo > 0 Then Form1_Ic(txtNo).Text = Form4_Text2(1).Text
                If Form1_Option3(3).Checked And txtNo > 0 Then Form1_Id(txtNo).Text = Form4_Text2(1).Text
                If Form1_Option3(4).Checked And txtNo > 0 Then Form1_Oa(txtNo).Text = Form4_Text2(1).Text
                If Form1_Option3(5).Checked And txtNo > 0 Then Form1_Ob(txtNo).Text = Form4_Text2(1).Text
                If Form1_Option3(6).Checked And txtNo > 0 Then Form1_Oc(txtNo).Text = Form4_Text2(1).Text
                If Form1_Option3(7).Checked And txtNo > 0 Then Form1_Od(txtNo).Text = Form4_Text2(1).Text
                If Form1_Option3(8).Checked And txtNo > 0 Then Form1_Oe(txtNo).Text = Form4_Text2(1).Text
                If Form1_Option3(9).Checked And txtNo > 0 Then Form1_Of(txtNo).Text = Form4_Text2(1).Text
                If Form1_Option3(10).Checked And txtNo > 0 Then Form1_Og(txtNo).Text = Form4_Text2(1).Text
        End Select
    End Sub

    ''' <summary>
    ''' Picking a drive points the folder list at it and makes it the current drive. Dir1_Change
    ''' then moves the process's current directory along with the folder list.
    ''' </summary>
    Private Sub Drive1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Drive1.SelectedIndexChanged
        Dir1.Path = Drive1.Drive
        ChDrive(Drive1.Drive)
    End Sub
    Private Sub Dir1_Change(sender As Object, e As EventArgs) Handles Dir1.Change
        ChDir(Dir1.Path)
    End Sub

    ''' <summary>
    ''' Cut and Copy act only on a non-empty selection, so an empty selection leaves the clipboard
    ''' unchanged.
    ''' </summary>
    Private Sub CutTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutTToolStripMenuItem.Click
        If RichText1.SelectionLength > 0 Then
            RichText1.Cut()
        End If
    End Sub

    Private Sub CopyCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyCToolStripMenuItem.Click
        If RichText1.SelectionLength > 0 Then
            RichText1.Copy()
        End If
    End Sub

    Private Sub PastePToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PastePToolStripMenuItem.Click
        Dim iData As IDataObject = Clipboard.GetDataObject()

        'クリップボードにあるデータの種類が、テキストならば
        If Not iData Is Nothing AndAlso iData.GetDataPresent(DataFormats.Text) Then
            '"RichText1"に貼り付ける
            RichText1.Paste()
        End If
    End Sub

    ''' <summary>
    ''' Loads the help pane from the Text folder next to the program. The file is the selected name
    ''' plus "_j.txt" when Form1's Option6_0 is ticked and "_e.txt" otherwise, so "abc" reads
    ''' Text\abc_j.txt. The file is read as Shift_JIS and each line is added with a CRLF. If the
    ''' file does not exist, RichText2 keeps its current text.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim filnam As String
        If Form1.Option6_0.Checked = True Then
            filnam = My.Application.Info.DirectoryPath & "\Text\" & ComboBox1.Text & "_j.txt"
        Else
            filnam = My.Application.Info.DirectoryPath & "\Text\" & ComboBox1.Text & "_e.txt"
        End If

        If System.IO.File.Exists(filnam) Then
            Dim line As String = Nothing
            Dim reader As New IO.StreamReader(filnam, System.Text.Encoding.GetEncoding("shift_jis"))
            While reader.Peek > -1
                line = line & reader.ReadLine & vbCrLf
            End While
            RichText2.Text = line
            reader.Close()
        End If
    End Sub


    ''' <summary>
    ''' Remembers the caret position so Command10_Click can restore it after moving to another row.
    ''' </summary>
    Private Sub RichText1_Click(sender As Object, e As EventArgs) Handles RichText1.Click
        slst = RichText1.SelectionStart
    End Sub

    Private Sub Command10_0_Click(sender As Object, e As EventArgs) Handles Command10_0.Click

    End Sub

    ''' <summary>
    ''' Same layout as Form4_Resize, run when the form is shown or hidden, so the help pane's width
    ''' matches the current name in Text2_1.
    ''' </summary>
    Private Sub Form4_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Me.Width < 930 Then Me.Width = 930
        If Me.Height < 805 Then Me.Height = 805

        Dim DemW, DemH As Long
        DemW = Me.Width - 930
        DemH = Me.Height - 904

        Dim ty As String
        ty = Text2_1.Text

        RichText1.Height = 805 + DemH
        RichText2.Height = 805 + DemH
        RichText1.Width = 913 + DemW
        RichText2.Width = 0 + DemW
        If ty <> "" Then
            If (Strings.Left(ty, 3) = "wsf" Or Strings.Left(ty, 3) = "wsr" Or Strings.Left(ty, 3) = "wsb") And Strings.Right(ty, 3) = "dat" Then
                RichText1.Width = 620 + DemW
                RichText2.Width = 293
            End If
        End If

        RichText1.Location = New Point(1, 58)
        RichText2.Location = New Point(RichText1.Width + 1, 58)
    End Sub
End Class
