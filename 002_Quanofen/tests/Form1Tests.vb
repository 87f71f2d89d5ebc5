Imports System.Net.NetworkInformation

Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly devices As String = Path.Combine(Path.GetTempPath(), "quanofen-usb-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly form As Quanofen.Form1

    Public Sub New()
        ' A key, another device and a second key, in the order the stand-in lists them.
        AddDevice("1-1", "1050", "0407", "0001234")
        AddDevice("1-2", "046d", "c52b", Nothing)
        AddDevice("1-3", "18d1", "4ee7", "ABC")
        Environment.SetEnvironmentVariable("WMI_USB_DEVICES", devices)
        form = New Quanofen.Form1()
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(devices, True)
    End Sub

    Private Sub AddDevice(name As String, vid As String, pid As String, serial As String)
        Dim d As String = Path.Combine(devices, name)
        Directory.CreateDirectory(d)
        File.WriteAllText(Path.Combine(d, "idVendor"), vid & vbLf)
        File.WriteAllText(Path.Combine(d, "idProduct"), pid & vbLf)
        If serial IsNot Nothing Then File.WriteAllText(Path.Combine(d, "serial"), serial & vbLf)
    End Sub

    Private Function MacAddresses() As List(Of String)
        Return NetworkInterface.GetAllNetworkInterfaces().
            Where(Function(n) n.OperationalStatus = OperationalStatus.Up).
            Select(Function(n) n.GetPhysicalAddress().ToString()).ToList()
    End Function

    <Fact>
    Public Sub StartListsSecurityKeysOnly()
        Assert.Equal("Daltelio", form.Text)
        Assert.Equal({"Security Key", "MAC Address", "All"}, form.ComboBox1.Items.Cast(Of String)())
        ' The non-matching device's row is cleared and reused by the next key.
        Assert.Equal("0001234", form.TextBox0.Text)
        Assert.Equal("USB\VID_1050&PID_0407\0001234", form.TextBox20.Text)
        Assert.Equal("ABC", form.TextBox1.Text)
        Assert.Equal("USB\VID_18D1&PID_4EE7\ABC", form.TextBox21.Text)
        Assert.Equal("", form.TextBox2.Text)
        Assert.Equal("", form.TextBox22.Text)
    End Sub

    <Fact>
    Public Sub MacAddressListsUpAdapters()
        form.ComboBox1.Text = "MAC Address"
        form.Button_reset.PerformClick()
        Dim macs As List(Of String) = MacAddresses()
        Dim values As String() = {form.TextBox0.Text, form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text}
        Assert.Equal(macs, values.Take(macs.Count))
        Assert.All(values.Skip(macs.Count), Sub(v) Assert.Equal("", v))
    End Sub

    <Fact>
    Public Sub AllListsMacRowsThenEveryDevice()
        form.ComboBox1.Text = "All"
        form.Button_reset.PerformClick()
        Dim n As Integer = MacAddresses().Count
        Dim labels As TextBox() = {form.TextBox20, form.TextBox21, form.TextBox22, form.TextBox23, form.TextBox24, form.TextBox25}
        Assert.Equal({"USB\VID_1050&PID_0407\0001234", "USB\VID_046D&PID_C52B\1-2", "USB\VID_18D1&PID_4EE7\ABC", ""},
                     labels.Skip(n).Take(4).Select(Function(t) t.Text))
        Assert.All(labels.Take(n), Sub(t) Assert.NotEqual("", t.Text))
        ' More devices than rows: the rows fill up and the rest are left out.
        For i As Integer = 4 To 23
            AddDevice("1-" & i, "1050", "0407", "K" & i)
        Next
        form.Button_reset.PerformClick()
        Assert.NotEqual("", form.TextBox19.Text)
        Assert.NotEqual("", form.TextBox39.Text)
    End Sub

    <Fact>
    Public Sub CopyPutsTickedValueOnClipboard()
        form.RadioButton1.Checked = True
        form.Button_copy.PerformClick()
        Assert.Equal("ABC", Clipboard.GetText())
    End Sub

    ' Mono's Clipboard.GetImage gives nothing back in the same process: read the image it holds.
    Private Shared Function ClipboardImage() As Bitmap
        Dim x11 As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Dim data As Object = x11.GetField("Clipboard", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
        Dim source As Reflection.FieldInfo = data.GetType().GetField("image_source", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Return CType(source.GetValue(data), Bitmap)
    End Function

    <Fact>
    Public Sub CaptureCopiesWindowImage()
        Clipboard.Clear()
        form.Button_capture.PerformClick()
        Using image As Bitmap = ClipboardImage()
            ' With no window manager, the X window that has the title holds just the client area.
            Assert.Equal(form.ClientSize, image.Size)
            ' The Check button's face is drawn, so the image is not one colour.
            Dim colours As New HashSet(Of Integer)
            For x As Integer = 0 To image.Width - 1 Step 7
                colours.Add(image.GetPixel(x, 40).ToArgb())
            Next
            Assert.True(colours.Count > 2)
        End Using
        ' The image takes the size of the window found, here another one of that title.
        Using other As New Form With {.Text = "DalteLio", .Size = New Size(300, 200)}
            other.Show()
            form.Text = "x"
            Application.DoEvents()
            form.Button_capture.PerformClick()
            Using image As Bitmap = ClipboardImage()
                Assert.Equal(other.ClientSize, image.Size)
            End Using
        End Using
    End Sub

End Class
