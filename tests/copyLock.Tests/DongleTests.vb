''' <summary>
''' Checks that a login with no dongle attached reports the missing-dongle text, and that
''' DongleResult turns status codes into "code (message)" strings, giving Nothing for unknown codes.
''' </summary>
Public Class DongleTests
    <Fact>
    Public Sub LogInWithoutDongleReportsItMissing()
        Dim Dongle As New copyLock.DongleAccess
        ' Passes only when no dongle is attached to the machine running the test.
        Assert.Equal("-1 (Error: Dongle Missing)", Dongle.LogIn("ABC123"))
    End Sub

    <Fact>
    Public Sub DongleResultTurnsCodesIntoText()
        Assert.Equal("1 (Success)", copyLock.Module1.DongleResult(1))
        Assert.Equal("-9 ([NetCopylock]Error: can not connect to NetDongle server)", copyLock.Module1.DongleResult(-9))
        Assert.Null(copyLock.Module1.DongleResult(42))
    End Sub
End Class
