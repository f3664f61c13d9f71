''' <summary>Each test gets a new Landing, shown as the program shows it, and disposed after.</summary>
Public MustInherit Class WithLanding
    Implements IDisposable

    Protected ReadOnly landing As New Landing

    Sub New()
        landing.Show()
    End Sub

    Overridable Sub Dispose() Implements IDisposable.Dispose
        landing.Dispose()
    End Sub
End Class
