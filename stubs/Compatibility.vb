' Stand-ins for the VB6 compatibility library's DriveListBox, DirListBox and FileListBox, which
' this machine lacks. They list the real drives, folders and files. Without drive letters the
' drive list holds the file system's root.
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class DriveListBox
        Inherits ComboBox

        Public Shared ReadOnly Drives As String() = {"/"}

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            Items.AddRange(Drives)
            SelectedIndex = 0
        End Sub

        ' A drive spec that names no listed drive selects the drive that holds it; Nothing is "".
        Public Property Drive As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(value As String)
                value = If(value, "")
                Dim index As Integer = Items.IndexOf(value)
                If index < 0 Then
                    index = 0
                    For i As Integer = 0 To Items.Count - 1
                        If value.Replace("\", "/").StartsWith(CStr(Items(i))) AndAlso CStr(Items(i)).Length > CStr(Items(index)).Length Then index = i
                    Next
                End If
                SelectedIndex = index
            End Set
        End Property

    End Class

    Public Class DirListBox
        Inherits ListBox

        Private ReadOnly paths As New List(Of String)
        Private current As String = Directory.GetCurrentDirectory()

        Public Event Change As EventHandler

        Public Sub New()
            List()
        End Sub

        Public Property Path As String
            Get
                Return current
            End Get
            Set(value As String)
                value = System.IO.Path.GetFullPath(value.Replace("\", "/"))
                If value.Length > 1 Then value = value.TrimEnd("/"c)
                If value = current Then Return
                current = value
                List()
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Public Overrides Sub Refresh()
            List()
            MyBase.Refresh()
        End Sub

        ' The folders from the root down to the current one, then the current one's subfolders.
        Private Sub List()
            paths.Clear()
            ' A folder removed meanwhile gives way to the nearest one left.
            Do Until Directory.Exists(current)
                current = System.IO.Path.GetDirectoryName(current)
            Loop
            Dim d As DirectoryInfo = New DirectoryInfo(current)
            Do While d IsNot Nothing
                paths.Insert(0, d.FullName)
                d = d.Parent
            Loop
            Dim depth As Integer = paths.Count
            Dim subfolders As String() = Directory.GetDirectories(current)
            Array.Sort(subfolders, StringComparer.Ordinal)
            paths.AddRange(subfolders)
            Items.Clear()
            For i As Integer = 0 To paths.Count - 1
                Dim name As String = System.IO.Path.GetFileName(paths(i))
                If name = "" Then name = paths(i)
                Items.Add(New String(" "c, 2 * Math.Min(i, depth)) & name)
            Next
            SelectedIndex = depth - 1
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            If SelectedIndex >= 0 Then Path = paths(SelectedIndex)
        End Sub

    End Class

    Public Class FileListBox
        Inherits ListBox

        Private folder As String = Directory.GetCurrentDirectory()

        Public Property Path As String
            Get
                Return folder
            End Get
            Set(value As String)
                folder = value
                Refresh()
            End Set
        End Property

        Public Overrides Sub Refresh()
            Items.Clear()
            If Not Directory.Exists(folder) Then Return
            Dim files As String() = Directory.GetFiles(folder)
            Array.Sort(files, StringComparer.Ordinal)
            For Each f As String In files
                Items.Add(System.IO.Path.GetFileName(f))
            Next
            MyBase.Refresh()
        End Sub

    End Class

End Namespace

Public Module FileSystemStub

    ' ChDrive here accepts only ""; the stand-in drives are accepted as they are.
    Public Sub ChDrive(Drive As String)
        If Array.IndexOf(Microsoft.VisualBasic.Compatibility.VB6.DriveListBox.Drives, Drive) >= 0 Then Return
        FileSystem.ChDrive(Drive)
    End Sub

End Module
