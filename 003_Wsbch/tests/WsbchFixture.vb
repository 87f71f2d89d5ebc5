' Shows the program's default Form1 once, as the program starts it, and makes folders for tries.
Public Class WsbchFixture
    Implements IDisposable

    ''' <summary>
    ''' Each fixture gets its own folder under the temp directory, named by a new GUID.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "wsbch-" & Guid.NewGuid().ToString("N"))

    Public ReadOnly Property Main As Wsbch.Form1
        Get
            Return Wsbch.My.MyProject.Forms.Form1
        End Get
    End Property

    Public Sub New()
        Directory.CreateDirectory(root)
        Main.Show()
        Application.DoEvents()
    End Sub

    Public Function NewFolder() As String
        Dim d As String = Path.Combine(root, Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Moves out of root first, because a test may have made one of its folders the current
        ' directory.
        ChDir(Path.GetTempPath())
        Directory.Delete(root, True)
    End Sub

End Class
