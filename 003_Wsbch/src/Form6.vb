' Lets the user browse a folder for files whose names match *.pth*, list them with their
' last-write times, and then load or delete the selected ones. FileSearch collects the names with
' Dir, and both the load handler and Dir1_Change turn each name into a list row: a 19-character
' timestamp prefix followed by the name. The load and delete handlers cut that prefix off again to
' rebuild each full path. Command6 hands the first run of selected files to Form1, shifting its
' numbered Wsbch.pth copies first. Command1 and Command6 return to Form1 by setting and clearing
' TopMost so that it comes to the front.
Imports System.IO

Public Class Form6
    Private Sub Form6_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        kload6 = 1

        '*** 機能 カレントディレクトリ配下のファイル一覧を表示する
        On Error Resume Next 'エラーが発生しても処理を続行する

        Dim si As String

        si = Dir1.Path
        If Strings.Right(si, 1) <> "\" Then si &= "\"

        Dim colFileList As Collection = New Collection()
        'ファイルリストボックスをクリア
        List1.Items.Clear()
        'カレントディレクトリの設定
        ChDir(Dir1.Path)
        'カレントディレクトリ配下のファイルをファイルリストに格納する関数呼び出し
        FileSearch(colFileList)
        'リストボックスにファイル名一覧を表示する
        For i As Integer = 1 To colFileList.Count
            s1 = colFileList(i)
            ' Unlike Dir1_Change, this test is case-sensitive, so a name containing "CNT" still
            ' gets listed.
            If s1.Contains("cnt") = False And s1.Contains("mnt") = False Then
                Dim FI = New FileInfo(si & s1)
                ' The prefix "yyyy/MM/dd  hh:mm  " is always 19 characters long, which is why the
                ' other handlers read the file name from character 20 on.
                List1.Items.Add(Format(FI.LastWriteTime, "yyyy/MM/dd  hh:mm") & "  " & s1)
            End If
        Next

        colFileList = Nothing

    End Sub

    Private Sub Command1_Click(sender As System.Object, e As System.EventArgs) Handles Command1.Click
        Me.Hide()
        Form1.TopMost = True
        Form1.Show()
        Form1.TopMost = False
        CursorPS(Me)
    End Sub

    Private Sub Command2_Click(sender As System.Object, e As System.EventArgs) Handles Command2.Click
        Drive1.Refresh()
        Dir1.Refresh()
        List1.Refresh()
    End Sub
    Private Sub Command6_Click(sender As System.Object, e As System.EventArgs) Handles Command6.Click

        On Error Resume Next

        ' Yes and No differ only in the counter step further down. Cancel re-lists the folder and
        ' leaves the form open.
        rt = MsgBox(msg16, vbYesNoCancel, msg17)
        If rt = vbYes Then
            Form1.Option1_0.PerformClick()
        ElseIf rt = vbNo Then
            Form1.Option1_0.PerformClick()
        ElseIf rt = vbCancel Then
            Dir1_Change(Nothing, Nothing)
            ' Label 20 is the end of the Sub, so Cancel skips both the loading loop and the return
            ' to Form1.
            GoTo 20
        End If
        Form1.Option1_0.Checked = True

        Dim si, sd, sp As String
        Dim m, mx As Integer

        sp = Dir1.Path
        If Strings.Right(sp, 1) <> "\" Then sp &= "\"

        For i As Integer = 0 To List1.Items.Count - 1
            If List1.GetSelected(i) = True Then
                s = PthText()

                Clipboard.Clear()
                Clipboard.SetText(s)

                fp = Len(sp)
                If Mid(sp, fp, 1) = "\" Then
                    ' Mid(row, 20, Len(row) - 19) drops the timestamp prefix; for a 25-character
                    ' row it returns the last 6 characters, which are the file name.
                    PathName = sp & Mid(List1.Items(i), 20, Len(List1.Items(i)) - 19)
                Else
                    PathName = sp & "\" & Mid(List1.Items(i), 20, Len(List1.Items(i)) - 19)
                End If

                Form1.ReadPth(PathName, 0)

                ' mx is the gap between the two counters on Form1, as ReadPth left them for this
                ' file.
                mx = CInt(Form1_Text2(1).Text) - CInt(Form1_Text2(0).Text)
                If mx > 0 Then
                    ' The copies run from the highest number down, so each file is copied up
                    ' before it is overwritten. With Text2(1)=5 and Text2(0)=3, mx=2: m=1 copies
                    ' -005 to -006, then m=2 copies -004 to -005.
                    For m = 1 To mx
                        si = sp & "Wsbch.pth-" & Format((CInt(Form1_Text2(1).Text) - m + 1), "000")
                        sd = sp & "Wsbch.pth-" & Format((CInt(Form1_Text2(1).Text) - m + 2), "000")
                        ret = CopyFile(si, sd, False)
                    Next
                End If

                ' No raises both counters by one, so the gap between them stays the same while the
                ' range moves up.
                If rt = vbNo Then
                    Form1_Text2(0).Text = CStr(CInt(Form1_Text2(0).Text) + 1)
                    Form1_Text2(1).Text = CStr(CInt(Form1_Text2(1).Text) + 1)
                End If

                Form1.Wrt()

            End If

            If i > 0 Then
                ' And binds tighter than Or here. The loop stops once a selected row is followed
                ' by an unselected one, or at the last row, so only the first block of consecutive
                ' selections is processed.
                If List1.GetSelected(i - 1) = True And List1.GetSelected(i) = False Or i = List1.Items.Count - 1 Then
                    Exit For
                End If
            End If
        Next
10:
        Me.Hide()
        Form1.TopMost = True
        Form1.Show()
        Form1.TopMost = False
        Form1.File1.Refresh()
20:
    End Sub
    Private Sub Command5_Click(sender As System.Object, e As System.EventArgs) Handles Command5.Click
        Dim si As String
        si = Dir1.Path
        If Strings.Right(si, 1) <> "\" Then si &= "\"
        fp = Len(si)
        rt = MsgBox(msg13, vbOKCancel, "Delete !")
        ' Any result but Cancel deletes the selected files.
        If rt <> vbCancel Then
            For i As Integer = 0 To List1.Items.Count - 1
                If List1.GetSelected(i) = True Then
                    If Mid(si, fp, 1) = "\" Then
                        s1 = si & Mid(List1.Items(i), 20, Len(List1.Items(i)) - 19)
                    Else
                        s1 = si & "\" & Mid(List1.Items(i), 20, Len(List1.Items(i)) - 19)
                    End If
                    ' The Exists check keeps Kill from raising an error for a file that has
                    ' disappeared since the list was built.
                    If IO.File.Exists(s1) Then Kill(s1)
                End If
            Next
        End If
        ' The folder is re-listed whether or not anything was deleted.
        Dir1_Change(Nothing, Nothing)
    End Sub

    Private Sub Command3_Click(sender As System.Object, e As System.EventArgs) Handles Command3.Click

        Dim si As String = Application.StartupPath

        Dim i As Integer
        ' For "C:\App\Bin", the colon is found at i=2, which gives s1="C:" and leaves the rest,
        ' "\App\Bin", for Dir1.
        For i = 1 To 100
            If Mid(si, i, 1) = ":" Then
                s1 = Mid(si, 1, i)
                Exit For
            End If
        Next
        Drive1.Drive = s1

        ' At a drive root such as "C:\", i+1 equals Len(si), so s2 starts empty and becomes "\".
        If i + 1 < Len(si) Then
            s2 = Mid(si, i + 1, Len(si))
        Else
            s2 = ""
        End If
        If Strings.Right(s2, 1) <> "\" Then s2 &= "\"
        Dir1.Path = s2

    End Sub

    Private Sub Command4_Click(sender As System.Object, e As System.EventArgs) Handles Command4.Click
        ' Nothing is restored unless both the saved drive and the saved directory are set.
        If Cdrive = "" Or Cdir = "" Then Exit Sub
        Drive1.Drive = Cdrive
        Dir1.Path = Cdir
    End Sub

    Private Sub Drive1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Drive1.SelectedIndexChanged
        Dir1.Path = Drive1.Drive
        ' Keeps the current drive in step with Dir1, because Dir1_Change then calls ChDir on
        ' Dir1.Path.
        ChDrive(Drive1.Drive)
    End Sub

    Sub FileSearch(ByVal colFile As Collection)
        Dim si As String

        si = Dir1.Path
        If Strings.Right(si, 1) <> "\" Then si &= "\"

        ' Only the first Dir call takes the pattern. Each later Dir() with no arguments continues
        ' the same search and returns "" when no names are left, so no other Dir call may run
        ' inside this loop.
        Dim strFile As String = Dir(si & "*.pth*", FileAttribute.Normal)
        Do Until strFile = ""
            colFile.Add(strFile)
            strFile = Dir()
        Loop
    End Sub

    Private Sub Dir1_Change(sender As Object, e As System.EventArgs) Handles Dir1.Change

        Dim si As String

        si = Dir1.Path
        If Strings.Right(si, 1) <> "\" Then si &= "\"

        Dim colFileList As Collection = New Collection()
        'ファイルリストボックスをクリア
        List1.Items.Clear()
        'カレントディレクトリの設定
        ChDir(Dir1.Path)
        'カレントディレクトリ配下のファイルをファイルリストに格納する関数呼び出し
        FileSearch(colFileList)
        'リストボックスにファイル名一覧を表示する
        For i As Integer = 1 To colFileList.Count
            ' The filter reads the name lowercased, so it ignores case. Zero-length files are
            ' also left out, which Form6_Load does not do.
            s1 = colFileList(i).ToLower

            If s1.Contains("cnt") = False And s1.Contains("mnt") = False Then
                ' The path and the row both use the name in its original case; only the filter
                ' above uses the lowercased copy.
                Dim FI = New FileInfo(si & colFileList(i))
                If FI.Length > 0 Then List1.Items.Add(Format(FI.LastWriteTime, "yyyy/MM/dd  hh:mm") & "  " & colFileList(i))
            End If
        Next

    End Sub
    Private Sub Dir1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Dir1.SelectedIndexChanged

    End Sub

    Private Sub List1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles List1.SelectedIndexChanged
    End Sub

End Class
