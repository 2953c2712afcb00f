Public Class SmokeTests
    <Fact>
    Public Sub LicenceCheckRefuses()
        Assert.False(AppState.TryInitialize())
    End Sub
End Class
