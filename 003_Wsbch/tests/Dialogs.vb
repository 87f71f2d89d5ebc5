' Answers the next modal dialog (a message box or an input box) as a user would.
Public Module Dialogs

    Public Sub Answer(result As DialogResult, Optional text As String = Nothing)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o.Modal AndAlso o.Visible AndAlso o.DialogResult = DialogResult.None)
                If f Is Nothing Then Return
                t.Dispose()
                If text IsNot Nothing Then f.Controls.OfType(Of TextBox)().First().Text = text
                f.DialogResult = result
            End Sub
        t.Start()
    End Sub

End Module

' The program's default instances, as Form1 reaches them.
Public Module Forms

    Public ReadOnly Property Form4 As Wsbch.Form4
        Get
            Return Wsbch.My.MyProject.Forms.Form4
        End Get
    End Property

    Public ReadOnly Property Form5 As Wsbch.Form5
        Get
            Return Wsbch.My.MyProject.Forms.Form5
        End Get
    End Property

    Public ReadOnly Property Form6 As Wsbch.Form6
        Get
            Return Wsbch.My.MyProject.Forms.Form6
        End Get
    End Property

End Module
