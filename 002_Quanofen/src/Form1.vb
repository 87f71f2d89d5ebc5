' Fills a twenty-row form with identifiers of the machine's active network adapters and USB
' devices, and copies either one chosen row or an image of another window to the clipboard. Load
' gathers the designer controls into three parallel arrays indexed 0 to 19, so row i is
' ArrTextBox(i) for the value, ArrTextBox1(i) for the label and Arrradiobutton(i) for selection,
' then triggers the reset handler, which does all the filling. ComboBox1's text picks the mode,
' and one row index carries from the adapter pass into the USB pass so their rows follow each
' other. Window capture uses user32 calls and never touches the rows.
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices

Public Class Form1

    ''' <summary>
    ''' Value column: the identifier shown in each row and the text the copy button reads.
    ''' </summary>
    Private ArrTextBox As TextBox()
    ''' <summary>
    ''' Label column: the kind of entry each row holds.
    ''' </summary>
    Private ArrTextBox1 As TextBox()
    Private Arrradiobutton As RadioButton()

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ArrTextBox = {TextBox0, TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19}
        Arrradiobutton = {RadioButton0, RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, RadioButton7, RadioButton8, RadioButton9, RadioButton10, RadioButton11, RadioButton12, RadioButton13, RadioButton14, RadioButton15, RadioButton16, RadioButton17, RadioButton18, RadioButton19}
        ArrTextBox1 = {TextBox20, TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32, TextBox33, TextBox34, TextBox35, TextBox36, TextBox37, TextBox38, TextBox39}
        ' Filling happens only in the reset handler, so the form opens already loaded for
        ' whichever mode ComboBox1 shows at load.
        Button_reset.PerformClick()
    End Sub

    Private Sub Button_exit_Click(sender As Object, e As EventArgs) Handles Button_exit.Click
        End
    End Sub

    Private Sub Button_copy_Click(sender As Object, e As EventArgs) Handles Button_copy.Click
        Dim int As Integer

        ' Every row is scanned; were several rows checked, the last one's text would be what stays
        ' on the clipboard. The True argument keeps the data after the program exits.
        For int = 0 To 19
            If Arrradiobutton(int).Checked Then
                If Not ArrTextBox(int).Text Is Nothing Then
                    Clipboard.SetDataObject(ArrTextBox(int).Text, True)
                End If
            End If
        Next
    End Sub

    Private Sub Button_reset_Click(sender As Object, e As EventArgs) Handles Button_reset.Click
        Dim int, Imax, scol As Integer
        Dim strary As String()
        Dim str As String
        Dim objquery, objenum
        Dim netip As NetworkInterface()
        Dim item As NetworkInterface


        ' There are exactly 20 rows; the loops below stop once all 20 are filled.
        For int = 0 To 19
            ArrTextBox(int).Text = ""
            ArrTextBox1(int).Text = ""
        Next

        If ComboBox1.Text.Trim = "MAC Address" Or ComboBox1.Text = "All" Then
            netip = NetworkInterface.GetAllNetworkInterfaces()

            ' int holds the last filled row, starting at -1 so the first active adapter lands in
            ' row 0; the test before incrementing stops after 20 adapters.
            int = -1
            For Each item In netip
                '有効なネットワークアダプタの場合のみに処理を行う
                If item.OperationalStatus = OperationalStatus.Up Then
                    If int = 19 Then Exit For
                    '物理アドレスの取得
                    Dim physAddr As PhysicalAddress = item.GetPhysicalAddress()
                    int += 1
                    ArrTextBox(int).Text = physAddr.ToString()
                    ' An adapter with an empty physical address still uses up a row, left without
                    ' a label.
                    If ArrTextBox(int).Text <> "" Then
                        ArrTextBox1(int).Text = "MAC Address"
                    End If
                End If
            Next

            If ComboBox1.Text = "MAC Address" Then
                Return
            End If
            ' Moves to the first free row for the USB pass; with no active adapters, -1 becomes 0.
            int += 1
        Else
            int = 0
        End If

        ' WMI query on the local cimv2 namespace for Plug and Play entities whose DeviceID begins
        ' with USB.
        objquery = GetObject("winmgmts:" & "\\.\root\cimv2")
        objenum = objquery.ExecQuery("SELECT * FROM Win32_PNPEntity where DeviceID Like ""USB%""")
        For Each obj In objenum
            If int = 20 Then Exit For
            ' When a separator does not occur, Split returns the whole string, so strary(0) is
            ' then the full PNPDeviceID.
            strary = Split(obj.PNPDeviceID, " ¥ ")
            strary = Split(strary(UBound(strary)), " & ")
            ArrTextBox1(int).Text = strary(0)

            Imax = strary(0).Length
            scol = InStr(strary(0), "\")
            ' Example: for USB\VID_1050&PID_0407\5&1A2B, the 1-based InStr gives 4, so
            ' Substring(4, len - 4) drops "USB\" to leave VID_1050&PID_0407\5&1A2B, and Left up to
            ' the first & gives VID_1050 as str.
            strary(0) = strary(0).Substring(scol, Imax - scol)
            Console.WriteLine(strary(0))
            scol = InStr(strary(0), "&")
            str = Strings.Left(strary(0), scol - 1)

            ' Only listed devices advance int; in Security Key mode a non-matching device's row is
            ' cleared and reused by the next device. The stored value is the text after the next
            ' backslash, 5&1A2B in the example above.
            If ComboBox1.Text = "Security Key" And (str = "VID_096E" Or str = "VID_1050" Or str = "VID_18D1") Then
                Imax = strary(0).Length
                scol = InStr(strary(0), "\")
                ArrTextBox(int).Text = strary(0).Substring(scol, Imax - scol)
                int += 1
            ElseIf ComboBox1.Text = "All" Then
                Imax = strary(0).Length
                scol = InStr(strary(0), "\")
                ArrTextBox(int).Text = strary(0).Substring(scol, Imax - scol)
                int += 1
            Else
                ArrTextBox(int).Text = ""
                ArrTextBox1(int).Text = ""

            End If
        Next

        ' In All mode int already counts the adapters, so the warning shows only when nothing at
        ' all was listed.
        If int = 0 And ComboBox1.Text.Trim <> "MAC Address" Then
            MessageBox.Show("USBデバイスが見つかりません", "Quanofen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub RadioButton0_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton0.CheckedChanged

    End Sub

    Private Sub RadioButton15_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton17_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton14_CheckedChanged_1(sender As Object, e As EventArgs) Handles RadioButton14.CheckedChanged

    End Sub

    ''' <summary>
    ''' Nothing happens if no top-level window has exactly this title.
    ''' </summary>
    Private Sub Button_capture_Click(sender As Object, e As EventArgs) Handles Button_capture.Click
        CaptureWindowContents("DalteLio")
    End Sub

    ''' <summary>
    ''' 指定されたウィンドウの内容を画像としてクリップボードにコピーする
    ''' </summary>
    ''' <param name="windowTitle">キャプチャするウィンドウのタイトル</param>
    Private Sub CaptureWindowContents(windowTitle As String)
        ' ウィンドウタイトルからウィンドウのハンドルを取得
        Dim hWnd As IntPtr = FindWindow(Nothing, windowTitle)
        If hWnd <> IntPtr.Zero Then
            ' ウィンドウが見つかった場合
            Dim rect As RECT
            GetWindowRect(hWnd, rect)
            ' The bitmap takes the outer size of the window that was found.
            Dim bmp As New Bitmap(rect.Right - rect.Left, rect.Bottom - rect.Top)
            ' Flag 0 makes PrintWindow draw the whole window, frame included, into the bitmap's
            ' device context.
            Using canvas As Graphics = Graphics.FromImage(bmp)
                ' ウィンドウの内容をBitmapに描画する
                PrintWindow(hWnd, canvas.GetHdc(), 0)
            End Using
            ' Bitmapをクリップボードにコピーする
            Clipboard.SetImage(New Bitmap(bmp))
            ' The clipboard got its own copy of the image, so the original can be disposed right
            ' away.
            bmp.Dispose()
        End If
    End Sub

    '------------------------------------------------------------------------------
    ' FindWindow 関数
    '------------------------------------------------------------------------------
    <DllImport("user32.dll")>
    Private Shared Function FindWindow(lpClassName As String, lpWindowName As String) As IntPtr
    End Function
    '------------------------------------------------------------------------------
    ' PrintWindow 関数
    '------------------------------------------------------------------------------
    <DllImport("user32.dll")>
    Private Shared Function PrintWindow(hWnd As IntPtr, hdcBlt As IntPtr, nFlags As UInt32) As Boolean
    End Function
    '------------------------------------------------------------------------------
    ' GetWindowRect 関数
    '------------------------------------------------------------------------------
    <DllImport("user32.dll")>
    Private Shared Function GetWindowRect(hWnd As IntPtr, ByRef lpRect As RECT) As Boolean
    End Function

    ''' <summary>
    ''' Field order matches the Win32 RECT layout that GetWindowRect fills by reference.
    ''' </summary>
    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure
End Class
