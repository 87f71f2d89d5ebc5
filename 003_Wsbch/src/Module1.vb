''' <summary>
''' Holds state shared by the program's forms: Win32 constants and API declarations, control arrays
''' for Form1, Form2, Form4, Form5 and Form7, and many loose string and integer globals. The arrays
''' are meant to be built by reflection: FindControlByFieldName looks up one named control on a
''' form, and GetControlArrayByName and GetControlArrayByName0 collect numbered controls into a
''' typed array. PthText reads Form1's drive, folder, text boxes, option and check states and its
''' filled data rows out of those arrays and joins them into one CRLF-separated text. It also writes
''' the module fields s, i2, i20, i4 and i40 to i42, so other code relying on those fields sees them
''' overwritten. ReadTime turns the clock into a seconds count within the year, IsFileAlreadyOpen
''' probes a file through _lopen, and GetPreviousProcess finds another running copy of the same
''' executable.
''' </summary>
Module Module1
    'API' Const
    Public Const VER_PLATFORM_WIN32_WINDOWS = 1
    Public Const VER_PLATFORM_WIN32_NT = 2
    Public Const PROCESS_QUERY_INFORMATION As Long = 1024
    Public Const STILL_ACTIVE As Long = 259
    Public Const SYNCHRONIZE = &H100000
    Public Const INFINITE = &HFFFF
    Public Const PROCESS_TERMINATE = 1
    Public Const HKEY_CURRENT_USER = &H80000001
    Public Const HKEY_LOCAL_MACHINE = &H80000002
    Public Const KEY_ALL_ACCESS = &HF003F
    Public Const ERROR_SUCCESS = 0&
    Public Const MF_BYCOMMAND = &H0&
    Public Const SC_CLOSE = &HF060&
    Public Const SC_Line = &H5&
    Public Const MF_BYPOSITION = &H400&
    Public Const KEY_INSERT As Integer = 45
    Public insMode As Integer
    Public Const EM_UNDO = &HC7
    Public Const CF_TEXT = 1
    Public printingText As String
    Public printingPosition As Integer
    Public printFont As System.Drawing.Font
    ''' <summary>
    ''' The FO_ values go in SHFILEOPSTRUCT.wFunc and the FOF_ values are combined with Or into its
    ''' fFlags; with FOF_ALLOWUNDO the shell sends deleted items to the Recycle Bin instead of
    ''' removing them at once.
    ''' </summary>
    Public Const FO_COPY As Integer = &H2
    Public Const FO_DELETE As Integer = &H3
    Public Const FOF_ALLOWUNDO As Integer = &H40
    Public Const FOF_NOCONFIRMATION As Integer = &H10
    Public Const FOF_MULTIDESTFILES As Integer = &H1
    Public Const FOF_NOCONFIRMMKDIR As Integer = &H200
    ''' <summary>
    ''' OpenProcess, GetExitCodeProcess, TerminateProcess and CloseHandle work on the same process
    ''' handle; a handle from OpenProcess stays held until CloseHandle is called with it, and
    ''' GetExitCodeProcess reports STILL_ACTIVE while the process is still running.
    ''' </summary>
    Public Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As UInt32, _
ByVal bInheritHandle As Boolean, ByVal processId As UInt32) As IntPtr
    Public Declare Function GetExitCodeProcess Lib "kernel32" (ByVal hProcess As IntPtr, _
ByRef lpExitCode As UInt32) As Boolean

    Public Declare Function CloseHandle Lib "kernel32" (ByVal hObject As IntPtr) As Boolean

    Public Declare Function TerminateProcess Lib "kernel32" (ByVal hProcess As IntPtr, _
ByVal uExitCode As UInt32) As Boolean

    ''' <summary>
    ''' _lopen returns -1 on failure, and because VB Declare statements record the last Win32 error,
    ''' Err.LastDllError then holds the Windows error code; any other return is a handle that must
    ''' go back through _lclose.
    ''' </summary>
    Public Declare Function lopen Lib "kernel32" Alias "_lopen" (ByVal lpPathName As String, ByVal iReadWrite As Integer) As Integer
    Public Declare Function GetLastError Lib "kernel32" () As Integer
    Public Declare Function lclose Lib "kernel32" Alias "_lclose" (ByVal hFile As Integer) As Integer
    Public Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    Public Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hwnd As IntPtr, ByRef lpdwprocessid As UInt32) As Boolean
    Public Declare Function DeleteMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As Boolean
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lParam As Long) As Long
    ''' <summary>
    ''' The structure is passed ByRef so the shell can write fAnyOperationsAborted back into it; the
    ''' A alias means its strings are marshalled as ANSI text, and a return of 0 means the operation
    ''' succeeded.
    ''' </summary>
    Public Declare Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer
    Public Declare Function MidB Lib "user32" (ByVal str As String, ByVal Start As Integer, Optional ByVal Length As Integer = 0) As String
    Public Declare Function CopyFile Lib "kernel32" Alias "CopyFileA" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Boolean) As Boolean
    Public Declare Function MoveFile Lib "kernel32" Alias "MoveFileA" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String) As Boolean
    Public Declare Function DrawMenuBar Lib "user32" (ByVal hWnd As IntPtr) As Boolean

    Public Bxtop(100) '画面のレイヤーを把握する2020.02.16
    ''' <summary>
    ''' Request record for SHFileOperation. The shell reads pFrom and pTo as lists of paths
    ''' separated by null characters and ended by an extra null character.
    ''' </summary>
    Public Structure SHFILEOPSTRUCT
        Public hWnd As Integer
        Public wFunc As Integer
        Public pFrom As String
        Public pTo As String
        Public fFlags As Short
        Public fAnyOperationsAborted As Integer
        Public hNameMappings As Integer
        Public lpszProgressTitle As String
    End Structure
    Public kload1 As Integer = 0
    Public kload2 As Integer = 0
    Public kload4 As Integer = 0
    Public kload5 As Integer = 0
    Public kload6 As Integer = 0
    Public kload7 As Integer = 0
    Public ToolTip1 As ToolTip
    Public idtask As Long
    Public hProc As Long
    Public fResult As Long
    Public fExit As Long
    Public fcncl As Integer
    Public memmax As Long
    Public lapmax As Long


    Public td0 As Integer, th0 As Integer, tm0 As Integer, ts0 As Integer
    Public dts As Long
    Public dts0 As Long, dts1 As Long, dts2 As Long, dts3 As Long
    Public lngStart As Long, lngEnd As Long
    Public optno As Integer
    Public slst As Long   'スタートタイマー用 2018.10.11
    Public lchck As Integer
    Public fcs As Integer
    Public cmta As String, cmtb As String, cmtc As String, cmtd As String, cmte As String, cmtf As String
    Public cmt0 As String, cmt1 As String, cmt2 As String, cmt3 As String, cmt4 As String, cmt5 As String, cmt6 As String, cmt7 As String, sia As String, sib As String, sic As String, sid As String
    Public soa As String, sob As String, soc As String, sod As String, soe As String, sof As String, sog As String, soh As String, rta As String, rtb As String, rtc As String, rtd As String, rte As String, rtf As String, rtg As String
    Public sia0 As String, sib0 As String, sic0 As String, sid0 As String, soa0 As String, sob0 As String, soc0 As String, sod0 As String, soe0 As String, sof0 As String, sog0 As String, soh0 As String
    Public sia1 As String, sib1 As String, sic1 As String, sid1 As String, soa1 As String, sob1 As String, soc1 As String, sod1 As String, soe1 As String, sof1 As String, sog1 As String
    Public siac As String, sibc As String, sicc As String, sidc As String, soac As String, sobc As String, socc As String, sodc As String, soec As String, sofc As String, sogc As String
    ''' <summary>
    ''' PthText reuses i2, i3, i4, i20 and i40 to i42 as scratch for its flags line, so their values
    ''' change after each call.
    ''' </summary>
    Public i1 As Integer, i2 As Integer, i3 As Integer, i4 As Integer, i20 As Integer, i40 As Integer, i41 As Integer, i42 As Integer, fp As Integer, rt As Integer, re As Integer, ret As Integer, res As Integer, ind As Integer
    ''' <summary>
    ''' s is module-level and PthText rebuilds it from empty on every call, so text kept in s by
    ''' other code is lost when PthText runs.
    ''' </summary>
    Public s As String, s0 As String, s1 As String, s2 As String, s3 As String, s0d As String, s2d As String, s20 As String, s21 As String, s0o As String, s0n As String, nPos As String, ch As String, buf As String, basefld As String
    Public basefld1 As String, usbname As String
    Public soa01 As String, sob01 As String, soc01 As String, sod01 As String, soe01 As String
    Public Cdir As String, Cdrive As String
    Public Cindex As Integer, kflg As Integer
    Public Fstart As String, Fcap As String, PathName As String, ExePath As String
    Public Focus0 As Integer
    Public txtNo As Integer, txtNoLast As Integer
    Public Form1_Label1() As Label, Form1_Label2() As Label, Form1_Command9() As Button
    Public Form1_Option1() As RadioButton, Form1_Option2() As RadioButton, Form1_Option3() As RadioButton, Form1_Option5() As RadioButton, Form1_Option6() As RadioButton
    Public Form1_Text1() As TextBox, Form1_Text2() As TextBox, Form1_Text3() As TextBox, Form1_Text6() As TextBox, Form1_Text7() As TextBox
    Public Form1_Check4() As CheckBox
    Public Form1_Sb() As TextBox
    Public Form1_Pt0 As TextBox
    Public Form1_Ia0 As TextBox
    Public Form1_Ib0 As TextBox
    Public Form1_Ic0 As TextBox
    Public Form1_Id0 As TextBox
    Public Form1_Oa0 As TextBox
    Public Form1_Ob0 As TextBox
    Public Form1_Oc0 As TextBox
    Public Form1_Od0 As TextBox
    Public Form1_Oe0 As TextBox
    Public Form1_Of0 As TextBox
    Public Form1_Og0 As TextBox
    Public Form1_Checki0 As CheckBox
    Public Form1_Commandi0 As Button


    ''' <summary>
    ''' PthText reads index 0 of these arrays as a header row and indexes 1 to 100 as data rows, so
    ''' each must hold at least 101 controls before it is called.
    ''' </summary>
    Public Form1_Pt() As TextBox
    Public Form1_Ia() As TextBox
    Public Form1_Ib() As TextBox
    Public Form1_Ic() As TextBox
    Public Form1_Id() As TextBox
    Public Form1_Oa() As TextBox
    Public Form1_Ob() As TextBox
    Public Form1_Oc() As TextBox
    Public Form1_Od() As TextBox
    Public Form1_Oe() As TextBox
    Public Form1_Of() As TextBox
    Public Form1_Og() As TextBox
    Public Form1_Checki() As CheckBox
    Public Form1_Commandi() As Button

    Public Form2_Command3() As Button, Form2_Option1() As RadioButton

    Public Form4_Command10() As Button, Form4_Text2() As TextBox
    Public Form5_Command4() As Button, Form5_Richtext1() As RichTextBox

    Public Form7_Option1() As RadioButton, Form7_Option2() As RadioButton, Form7_Option3() As RadioButton
    Public Form7_Combo1() As ComboBox, Form7_Combo2() As ComboBox
    Public Form7_Check3() As CheckBox
    Public Form7_Text1() As TextBox, Form7_Text2() As TextBox, Form7_Text4() As TextBox, Form7_Text7() As TextBox
    Public msg01 As String, msg02 As String, msg03 As String, msg04 As String, _
           msg05 As String, msg06 As String, msg07 As String, msg08 As String, msg09 As String, _
           msg10 As String, msg11 As String, msg12 As String, msg13 As String, msg14 As String, _
           msg15 As String, msg16 As String, msg17 As String, msg18 As String, msg19 As String, _
           msg20 As String, msg21 As String, msg22 As String, msg23 As String, msg24 As String, _
             msg25 As String, msg26 As String, msg27 As String, msg28 As String, msg29 As String, _
             msg30 As String, msg31 As String, msg32 As String, msg33 As String, msg34 As String, _
             msg35 As String, msg36 As String, msg37 As String, msg38 As String, msg39 As String
    ' The settings in the .pth layout, one value a line.
    Public Function PthText() As String
        ' Output order is fixed: drive, folder, Text1(0) to Text1(3), Pt(0), Exe, the eleven
        ' header values Ia to Og, one flags line, Sb(2), Sb(1), Sb(0), then five lines for each
        ' filled row.
        s = ""
        s = Form1.Drive1.Drive
        s &= vbCrLf & Form1.Dir1.Path
        s &= vbCrLf & Form1_Text1(0).Text
        s &= vbCrLf & Form1_Text1(1).Text
        s &= vbCrLf & Form1_Text1(2).Text
        s &= vbCrLf & Form1_Text1(3).Text
        s &= vbCrLf & Form1_Pt(0).Text
        s &= vbCrLf & Form1.Exe.Text

        s &= vbCrLf & Form1_Ia(0).Text
        s &= vbCrLf & Form1_Ib(0).Text
        s &= vbCrLf & Form1_Ic(0).Text
        s &= vbCrLf & Form1_Id(0).Text
        s &= vbCrLf & Form1_Oa(0).Text
        s &= vbCrLf & Form1_Ob(0).Text
        s &= vbCrLf & Form1_Oc(0).Text
        s &= vbCrLf & Form1_Od(0).Text
        s &= vbCrLf & Form1_Oe(0).Text
        s &= vbCrLf & Form1_Of(0).Text
        s &= vbCrLf & Form1_Og(0).Text

        ' i20 is 0 only when Option6(0) is checked; any other state, including no button checked,
        ' gives 1.
        If Form1_Option6(0).Checked = True Then
            i20 = 0
        Else
            i20 = 1
        End If

        ' When none of the four Option2 buttons is checked, i2 keeps whatever value was left in
        ' the module field before this call.
        If Form1_Option2(0).Checked = True Then
            i2 = 0
        ElseIf Form1_Option2(1).Checked = True Then
            i2 = 1
        ElseIf Form1_Option2(2).Checked = True Then
            i2 = 2
        ElseIf Form1_Option2(3).Checked = True Then
            i2 = 3
        End If

        If Form1.Check1.Checked = False Then
            i4 = 0
        Else
            i4 = 1
        End If

        If Form1_Check4(0).Checked = False Then
            i40 = 0
        Else
            i40 = 1
        End If
        If Form1_Check4(1).Checked = False Then
            i41 = 0
        Else
            i41 = 1
        End If
        If Form1_Check4(2).Checked = False Then
            i42 = 0
        Else
            i42 = 1
        End If
        s &= vbCrLf & i42.ToString & " " & i41.ToString & " " & i40.ToString & " " & i20.ToString & " " & i2.ToString & " " & i3.ToString & " " & i4.ToString

        ' The three Sb values go out in reverse index order, 2 then 1 then 0.
        s &= vbCrLf & Form1_Sb(2).Text
        s &= vbCrLf & Form1_Sb(1).Text
        s &= vbCrLf & Form1_Sb(0).Text

        Dim iv As Integer
        ' A row from 1 to 100 is written only when its Ia box is non-empty. Skipped rows leave no
        ' placeholder and the row number is not written, so a row's place in the text depends on
        ' how many filled rows come before it.
        For iv = 1 To 100
            If Form1_Ia(iv).Text <> "" Then
                ' Side effect: a filled row 1, 26, 51 or 76 checks Option5 button 0, 1, 2 or 3.
                ' Only the first row of each 25-row block triggers this, so with rows 1 and 30
                ' filled only Option5(0) is set.
                If iv = 1 Then Form1_Option5(0).Checked = True
                If iv = 26 Then Form1_Option5(1).Checked = True
                If iv = 51 Then Form1_Option5(2).Checked = True
                If iv = 76 Then Form1_Option5(3).Checked = True
                s &= vbCrLf & Form1_Pt(iv).Text
                s &= vbCrLf & Form1_Ia(iv).Text
                s &= vbCrLf & Form1_Ib(iv).Text
                s &= vbCrLf & Form1_Ic(iv).Text
                s &= vbCrLf & Form1_Id(iv).Text
            End If
        Next

        Return s
    End Function
    Sub Main()


    End Sub
    ''' <summary>
    ''' Builds an array whose first element is the control named name0, when found, followed by name
    ''' plus i0, name plus i0+1 and so on up to i1, stopping at the first number with no control.
    ''' Example: name0 X0, name X, i0 1, i1 100 with X0 to X5 present gives six elements, X0 at
    ''' index 0; if X0 is missing, every numbered control shifts down one index.
    ''' </summary>
    Public Function GetControlArrayByName0(ByVal i0 As Integer, ByVal i1 As Integer, ByVal frm As System.Windows.Forms.Form, ByVal name0 As String, ByVal name As String) As Object
        Dim controls As New System.Collections.ArrayList()
        Dim control As Object = FindControlByFieldName(frm, name0)

        If Not (control Is Nothing) Then
            controls.Add(control)
        End If

        For Index As Integer = i0 To i1
            control = FindControlByFieldName(frm, name + Index.ToString())
            If control Is Nothing Then
                Exit For
            End If
            controls.Add(control)
        Next Index

        If controls.Count = 0 Then
            Return Nothing
        End If

        ' The array is typed after the first control found, so every collected control must share
        ' that type or ToArray throws InvalidCastException; Nothing comes back when nothing was
        ' found.
        Return controls.ToArray(controls(0).GetType())
    End Function
    ''' <summary>
    ''' Same numbered lookup without a leading element, so element k holds the control named name
    ''' plus (i0 + k); a gap in numbering ends the array there and later controls are ignored.
    ''' </summary>
    Public Function GetControlArrayByName(ByVal i0 As Integer, ByVal i1 As Integer, ByVal frm As System.Windows.Forms.Form, ByVal name As String) As Object
        Dim controls As New System.Collections.ArrayList()
        For Index As Integer = i0 To i1
            Dim control As Object = FindControlByFieldName(frm, name + Index.ToString())
            If control Is Nothing Then
                Exit For
            End If
            controls.Add(control)
        Next Index

        If controls.Count = 0 Then
            Return Nothing
        End If

        Return controls.ToArray(controls(0).GetType())
    End Function
    ''' <summary>
    ''' Looks up a member by exact name on the form's own class only: DeclaredOnly skips inherited
    ''' members, and both public and non-public instance members are searched. Returns Nothing when
    ''' neither a property nor a field of that name exists.
    ''' </summary>
    Public Function FindControlByFieldName(ByVal frm As System.Windows.Forms.Form, ByVal name As String) As Object
        Dim type As Type = frm.GetType()
        Dim prop As System.Reflection.PropertyInfo = type.GetProperty(name, _
            System.Reflection.BindingFlags.DeclaredOnly Or _
            System.Reflection.BindingFlags.Instance Or _
            System.Reflection.BindingFlags.Public Or _
            System.Reflection.BindingFlags.NonPublic)
        ' Properties are tried first because VB exposes a WithEvents control as a property under
        ' the control's name, backed by a field whose name starts with an underscore.
        If Not (prop Is Nothing) Then
            Return prop.GetValue(frm, Nothing)
        End If

        Dim field As System.Reflection.FieldInfo = type.GetField(name, _
            System.Reflection.BindingFlags.DeclaredOnly Or _
            System.Reflection.BindingFlags.Instance Or _
            System.Reflection.BindingFlags.Public Or _
            System.Reflection.BindingFlags.NonPublic)
        If field Is Nothing Then
            Return Nothing
        End If

        Return field.GetValue(frm)
    End Function
    '2017.08.31 %%%
    Function IsFileAlreadyOpen(ByVal FileName As String) As Boolean
        ' Opens the file with _lopen in mode 16 and closes it again at once when that succeeds.
        ' The result is True only when the open fails with Windows error 32; a missing file, a bad
        ' path or any other error gives False, as does a file that opens normally.
        Dim hFile As Integer, LastError As Long

        LastError = 0
        ' API を使用してファイルを開く
        hFile = lopen(FileName, 16)

        ' ファイルが開けない場合のエラーを取得しておく
        If hFile = -1 Then LastError = Err.LastDllError Else lclose(hFile)

        ' 1. ファイルが開けない場合
        ' 2. 開く際に発生したエラーということがわかっている場合
        If hFile = -1 And LastError = 32 Then
            IsFileAlreadyOpen = True
        Else
            IsFileAlreadyOpen = False
        End If
    End Function

    ''' <summary>
    ''' Writes into the caller's variable a seconds count: 86400 times (days in the months before
    ''' this one plus the day of the month), plus the time of day. The day is counted from 1, so
    ''' midnight on 1 January gives 86400, not 0.
    ''' </summary>
    Public Sub ReadTime(ByRef dts As Long)
        Dim td00 As String, th00 As String, tm00 As String, ts00 As String
        ' The local dts0 and the dts parameter hide the module fields of the same names, so those
        ' module fields are not touched here.
        Dim dts0 As Date
        dts0 = DateTime.Now
        ' The fixed format dd HH:mm:ss puts day, hour, minute and second at characters 1, 4, 7 and
        ' 10, each two digits wide.
        td00 = Mid(Format(dts0, "dd HH:mm:ss"), 1, 2)
        th00 = Mid(Format(dts0, "dd HH:mm:ss"), 4, 2)
        tm00 = Mid(Format(dts0, "dd HH:mm:ss"), 7, 2)
        ts00 = Mid(Format(dts0, "dd HH:mm:ss"), 10, 2)
        ' A two-digit year that is not a multiple of 4 takes this branch with February at 28 days;
        ' a multiple of 4 takes the Else branch, where every offset from March on is one day
        ' larger.
        If CDbl(Mid(Format(dts0, "yy"), 1, 2)) / 4 <> CInt(CDbl(Mid(Format(dts0, "yy"), 1, 2)) / 4) Then
            If Mid(Format(dts0, "MM"), 1, 2) = "01" Then
                dts = 24 * 3600 * CDbl(td00) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "02" Then
                dts = 24 * 3600 * (31 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "03" Then
                ' Worked case: 5 March at 10:00:00 in year 23 gives 86400 × (59 + 5) + 3600 × 10 =
                ' 5565600; in year 24 the offset is 60 and the result is 5652000.
                dts = 24 * 3600 * (59 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "04" Then
                dts = 24 * 3600 * (90 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "05" Then
                dts = 24 * 3600 * (120 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "06" Then
                dts = 24 * 3600 * (151 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "07" Then
                dts = 24 * 3600 * (181 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "08" Then
                dts = 24 * 3600 * (212 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "09" Then
                dts = 24 * 3600 * (243 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "10" Then
                dts = 24 * 3600 * (273 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "11" Then
                dts = 24 * 3600 * (304 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "12" Then
                ' The largest value, 31 December at 23:59:59 in a leap year, is 86400 × 366 +
                ' 86399 = 31708799, which fits easily in a Long. The count starts again each
                ' January, so subtracting two readings from different years does not give the time
                ' between them.
                dts = 24 * 3600 * (334 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
        Else
            If Mid(Format(dts0, "MM"), 1, 2) = "01" Then
                dts = 24 * 3600 * CDbl(td00) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "02" Then
                dts = 24 * 3600 * (31 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "03" Then
                dts = 24 * 3600 * (60 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "04" Then
                dts = 24 * 3600 * (91 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "05" Then
                dts = 24 * 3600 * (121 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "06" Then
                dts = 24 * 3600 * (152 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "07" Then
                dts = 24 * 3600 * (182 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "08" Then
                dts = 24 * 3600 * (213 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "09" Then
                dts = 24 * 3600 * (244 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "10" Then
                dts = 24 * 3600 * (274 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "11" Then
                dts = 24 * 3600 * (305 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
            If Mid(Format(dts0, "MM"), 1, 2) = "12" Then
                dts = 24 * 3600 * (335 + CDbl(td00)) + 3600 * CDbl(th00) + 60 * CDbl(tm00) + CDbl(ts00)
                Exit Sub
            End If
        End If
    End Sub
    'フォームの所定位置にカーソルを配置する 2019.08.28
    '--------------------------------------------------------------------------------------------------------
    Sub CursorPS(ByVal fm As System.Windows.Forms.Form)
        ' The cursor lands 10 px right of and 20 px below the top-left of the client area,
        ' whatever its earlier position was.
        System.Windows.Forms.Cursor.Position = fm.PointToScreen(New Point(10, 20))
    End Sub
    ''' <summary>
    ''' Returns another running process that has the same process name and the same executable path,
    ''' compared without regard to case, or Nothing when no such process exists. Only the first
    ''' match is returned.
    ''' </summary>
    Public Function GetPreviousProcess() As System.Diagnostics.Process
        Dim curProcess As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()

        For Each result As System.Diagnostics.Process In _
            System.Diagnostics.Process.GetProcessesByName(curProcess.ProcessName)
            If Not result.Id = curProcess.Id Then
                ' Reading MainModule of a process the caller is not allowed to inspect raises an
                ' exception, and this loop does not catch it.
                If String.Compare(result.MainModule.FileName, curProcess.MainModule.FileName, True) = 0 Then
                    Return result
                End If
            End If
        Next

        Return Nothing
    End Function
End Module
