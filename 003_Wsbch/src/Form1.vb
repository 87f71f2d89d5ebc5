''' <summary>
''' Lays out the main window's 101 entries at load, opens an entry's file in the Form4 editor when
''' its marker button is pressed, and reads and writes settings files. Form1_Load fills the shared
''' control arrays that the click, open and settings methods index by entry number, so it has to run
''' first. A marker click stores the entry in txtNo, chooses a folder box and a name box, and passes
''' them to Chck, which either loads the file into Form4 and sets lchck to 0 or only sets lchck to
''' 1. Dir1_Change sets the current directory, where Wrt writes, and ReadPth restores it after
''' reading.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kload1 = 1
        msg07 = "The folder cannot be accessed."
        msg10 = "The file exists. Overwrite it?"
        msg11 = "The file cannot be written."
        msg13 = "Delete?"
        msg14 = "The file exists. Overwrite it with the renamed file?"
        msg16 = "Load the selected settings." & vbCrLf & "Yes: record them over the latest history." & vbCrLf & "No: record them as a new history."
        msg17 = "Path Search"
        msg32 = "New folder name"
        msg33 = "New folder"
        msg34 = "NewFolder"
        msg35 = "Name of the folder to delete"
        msg36 = "Delete folder"
        msg37 = "A double-byte space is marked ##."

        ' Entry 0 holds the defaults above the list; entries 1 to 100 scroll in Panel4, 25 a page.
        Form1_Pt = New TextBox(100) {}
        Form1_Ia = New TextBox(100) {}
        Form1_Ib = New TextBox(100) {}
        Form1_Ic = New TextBox(100) {}
        Form1_Id = New TextBox(100) {}
        Form1_Oa = New TextBox(100) {}
        Form1_Ob = New TextBox(100) {}
        Form1_Oc = New TextBox(100) {}
        Form1_Od = New TextBox(100) {}
        Form1_Oe = New TextBox(100) {}
        Form1_Of = New TextBox(100) {}
        Form1_Og = New TextBox(100) {}
        Form1_Checki = New CheckBox(100) {}
        Form1_Commandi = New Button(100) {}
        Dim i, k As Integer
        ' Entry 0 sits on the form itself at y = 214, while entry i from 1 to 100 sits in Panel4
        ' at y = (i - 1) * 22. Entry 26 therefore starts at 550, the top of the second page of 25.
        For i = 0 To 100
            Dim box As Control = Me
            Dim y As Integer = 214
            If i > 0 Then
                box = Panel4
                y = (i - 1) * 22
            End If
            Form1_Commandi(i) = New Button With {.Text = "*", .Location = New Point(4, y), .Size = New Size(30, 20)}
            Form1_Checki(i) = New CheckBox With {.Location = New Point(36, y), .Size = New Size(16, 20)}
            Form1_Pt(i) = New TextBox With {.Location = New Point(54, y), .Size = New Size(180, 19)}
            box.Controls.Add(Form1_Commandi(i))
            box.Controls.Add(Form1_Checki(i))
            box.Controls.Add(Form1_Pt(i))
            Dim cols(10) As TextBox
            For k = 0 To 10
                ' The eleven name boxes are 78 pixels apart from x = 238, each 76 wide, so the
                ' last one (Og) starts at 238 + 78 * 10 = 1018.
                cols(k) = New TextBox With {.Location = New Point(238 + 78 * k, y), .Size = New Size(76, 19)}
                box.Controls.Add(cols(k))
            Next
            ' cols 0 to 3 become Ia to Id and cols 4 to 10 become Oa to Og, the same order Cols
            ' returns, so an Option3 index k picks the same box as cols(k).
            Form1_Ia(i) = cols(0) : Form1_Ib(i) = cols(1) : Form1_Ic(i) = cols(2) : Form1_Id(i) = cols(3)
            Form1_Oa(i) = cols(4) : Form1_Ob(i) = cols(5) : Form1_Oc(i) = cols(6) : Form1_Od(i) = cols(7)
            Form1_Oe(i) = cols(8) : Form1_Of(i) = cols(9) : Form1_Og(i) = cols(10)
        Next

        ' The bounds are inclusive: (0, 10) gives the eleven buttons Option3_0 to Option3_10, and
        ' (0, 2) gives three Option1 buttons.
        Form1_Option1 = GetControlArrayByName(0, 2, Me, "Option1_")
        Form1_Option2 = GetControlArrayByName(0, 3, Me, "Option2_")
        Form1_Option3 = GetControlArrayByName(0, 10, Me, "Option3_")
        Form1_Option5 = GetControlArrayByName(0, 3, Me, "Option5_")
        Form1_Option6 = GetControlArrayByName(0, 1, Me, "Option6_")
        Form1_Check4 = GetControlArrayByName(0, 2, Me, "Check4_")
        Form1_Sb = GetControlArrayByName(0, 2, Me, "Sb_")
        Form1_Text1 = GetControlArrayByName(0, 3, Me, "Text1_")
        Form1_Text2 = GetControlArrayByName(0, 1, Me, "Text2_")

        Dim btn As Button
        ' Every marker, including entry 0's on the form, shares one handler, which finds its entry
        ' by the button's place in Form1_Commandi.
        For Each btn In Form1_Commandi
            AddHandler btn.Click, AddressOf Commandi_Click
        Next
        Dim opt As RadioButton
        For Each opt In Form1_Option5
            AddHandler opt.CheckedChanged, AddressOf Option5_CheckedChanged
        Next
        Combo1.SelectedIndex = 0
        ' Called directly once, so that File1, the current directory, Cdrive and Cdir match Dir1
        ' before any folder change has raised the event.
        Dir1_Change(Nothing, Nothing)
    End Sub

    ' The input and output boxes of entry i, Ia to Og.
    Private Function Cols(ByVal i As Integer) As TextBox()
        Return {Form1_Ia(i), Form1_Ib(i), Form1_Ic(i), Form1_Id(i), Form1_Oa(i), Form1_Ob(i), Form1_Oc(i), Form1_Od(i), Form1_Oe(i), Form1_Of(i), Form1_Og(i)}
    End Function

    ' Scrolls the ticked page of 25 entries to the top of the list.
    Private Sub Option5_CheckedChanged(sender As Object, e As EventArgs)
        Dim index As Integer = Array.IndexOf(Form1_Option5, sender)
        ' Runs for the button losing its tick as well as the one gaining it, and only the ticked
        ' one scrolls. Page index 2 gives 25 * 22 * 2 = 1100 pixels, the y of entry 51, so entry
        ' 51 comes to the top.
        If Form1_Option5(index).Checked Then Panel4.AutoScrollPosition = New Point(0, 25 * 22 * index)
    End Sub

    Private Sub Drive1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Drive1.SelectedIndexChanged
        ' A new Dir1.Path carries the drive choice on through Dir1_Change to File1, the current
        ' directory, Cdrive and Cdir.
        Dir1.Path = Drive1.Drive
    End Sub

    Private Sub Dir1_Change(sender As Object, e As EventArgs) Handles Dir1.Change
        File1.Path = Dir1.Path
        ' ChDir moves the process's current directory, so Wrt's relative file name lands in the
        ' folder shown in Dir1.
        ChDir(Dir1.Path)
        Cdrive = Drive1.Drive
        Cdir = Dir1.Path
    End Sub

    ' Opens the entry's file of the column ticked in Option3, by the rule Form4 uses.
    Private Sub Commandi_Click(sender As Object, e As EventArgs)
        ' txtNo records which entry's file is open; every marker is reset to * before the pressed
        ' one shows =.
        txtNo = Array.IndexOf(Form1_Commandi, sender)
        Dim kb As Integer
        For kb = 0 To 100
            Form1_Commandi(kb).Text = "*"
        Next kb
        Form1_Commandi(txtNo).Text = "="
        ' k is the ticked Option3 button's index and also the column in Cols: 0 for Ia, 1 to 3 for
        ' Ib to Id, 4 to 10 for Oa to Og.
        Dim k As Integer = Array.FindIndex(Form1_Option3, Function(o) o.Checked)
        Dim fld As TextBox = Form1_Pt(txtNo)
        ' AndAlso binds looser than And, so Check4(k - 1) is read only when k is 1 to 3 and the
        ' entry is not 0. For example, Option3(1) with Check4(0) ticked opens Sb(0) joined to that
        ' entry's Ib.
        If k >= 1 And k <= 3 And txtNo > 0 AndAlso Form1_Check4(k - 1).Checked Then fld = Form1_Sb(k - 1)
        Chck(0, Form4.RichText1.Width + 50, fld, Cols(txtNo)(k))
    End Sub

    ' Opens folder & name in Form4; lchck = 1 when there is nothing to open.
    Public Sub Chck(ByVal mode As Integer, ByVal x As Integer, ByVal fld As TextBox, ByVal nam As TextBox)
        ' The folder and name are joined by plain concatenation, so the folder text must already
        ' end in a separator: "dir/" and "a.dat" give "dir/a.dat".
        s1 = fld.Text & nam.Text
        ' On an empty name or a missing file the editor is left as it was, and lchck = 1 is the
        ' only sign of this.
        If nam.Text = "" OrElse Not IO.File.Exists(s1) Then
            lchck = 1
            Exit Sub
        End If
        lchck = 0
        Form4.Show()
        Form4_Text2(0).Text = fld.Text
        Form4_Text2(1).Text = nam.Text
        Form4.Form4_Resize(Nothing, Nothing)
        ' The file is read as Shift JIS and kept in Fstart as well as shown in RichText1.
        Fstart = IO.File.ReadAllText(s1, System.Text.Encoding.GetEncoding("shift_jis"))
        Form4.RichText1.Text = Fstart
        Dim dInfo As IO.FileInfo = New IO.FileInfo(s1)
        Dim st As String
        If (dInfo.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
            st = "Read Only"
        Else
            st = "Read/Write"
        End If
        ' The ###,###,### format groups digits by thousands, so a 1234567-byte file shows
        ' 1,234,567 bytes.
        Form4.Text1.Text = "Last Modified : " & dInfo.LastWriteTime() & vbCrLf &
                    "Data Size : " & Format(dInfo.Length, "###,###,###") & " bytes  " & st
        Form4.Command1.Visible = False
        Form4.Command3.Visible = False
        Form4.Command5.Visible = False
        Form4.Text1.Visible = True
        ' Keeps the main window shown beside the editor.
        Me.Show()
    End Sub

    ' Reads a .pth file back into this form; the current directory stays where it is.
    Public Sub ReadPth(ByVal path As String, ByVal n As Integer)
        ' Setting Dir1.Path runs Dir1_Change, which moves the current directory; cd, saved first,
        ' lets ChDir put it back.
        Dim cd As String = CurDir()
        Dim ln As String() = IO.File.ReadAllLines(path, System.Text.Encoding.GetEncoding("shift_jis"))
        ' Lines are taken by fixed index: 0 drive, 1 folder, 2 to 5 Text1, 6 the row-0 folder, 7
        ' Exe, 8 to 18 the row-0 name boxes, 19 the flags, 20 to 22 the shared folders, and 23
        ' onward the entries.
        Drive1.Drive = ln(0)
        Dir1.Path = ln(1)
        ChDir(cd)
        Dim i, k As Integer
        For k = 0 To 3
            Form1_Text1(k).Text = ln(2 + k)
        Next
        Form1_Pt(0).Text = ln(6)
        Exe.Text = ln(7)
        Dim row0 As TextBox() = Cols(0)
        For k = 0 To 10
            row0(k).Text = ln(8 + k)
        Next
        ' The flags line holds seven space-separated fields: Check4 in the order 2, 1, 0, then the
        ' Option6 index, the Option2 index, i3 and Check1, where "1" means ticked.
        Dim f As String() = Split(ln(19), " ")
        Form1_Check4(2).Checked = f(0) = "1"
        Form1_Check4(1).Checked = f(1) = "1"
        Form1_Check4(0).Checked = f(2) = "1"
        Form1_Option6(CInt(f(3))).Checked = True
        Form1_Option2(CInt(f(4))).Checked = True
        i3 = CInt(f(5))
        Check1.Checked = f(6) = "1"
        Form1_Sb(2).Text = ln(20)
        Form1_Sb(1).Text = ln(21)
        Form1_Sb(0).Text = ln(22)
        ' Entry groups of five lines fill entries 1, 2, ...; the rest are cleared.
        For i = 1 To 100
            ' Entry i's group starts at index 23 + 5 * (i - 1), so entry 1 reads 23 to 27 and
            ' entry 2 reads 28 to 32. Only Pt and Ia to Id are filled, and only when all five
            ' lines exist; Oa to Og are always cleared.
            Dim j As Integer = 23 + 5 * (i - 1)
            Dim row As TextBox() = {Form1_Pt(i)}.Concat(Cols(i)).ToArray()
            For k = 0 To 11
                If k < 5 And j + 4 < ln.Length Then
                    row(k).Text = ln(j + k)
                Else
                    row(k).Text = ""
                End If
            Next
            ' Every entry is made visible again, whatever hid it before.
            Form1_Pt(i).Visible = True
            Form1_Checki(i).Visible = True
        Next
    End Sub

    ' Writes the settings to Wsbch.pth-NNN in the current directory, NNN being Text2(0).
    Public Sub Wrt()
        ' Text2(0) = "7" gives Wsbch.pth-007. The name is relative, so the file goes to the
        ' current directory in Shift JIS, and an existing file is overwritten. CInt needs a number
        ' in Text2(0).
        Dim sw As New IO.StreamWriter("Wsbch.pth-" & Format(CInt(Form1_Text2(0).Text), "000"), False, System.Text.Encoding.GetEncoding("shift_jis"))
        sw.WriteLine(PthText())
        sw.Close()
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        Form6.Show()
    End Sub

End Class
