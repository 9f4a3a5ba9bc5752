' Plays the caller's part: logs in to the dongle with the key from the command line.
Module Program
    Sub Main(ByVal args As String())
        Dim Dongle As New copyLock.DongleAccess
        Console.WriteLine(Dongle.LogIn(args(0)))
    End Sub
End Module
