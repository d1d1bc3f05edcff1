Imports Xunit

''' <summary>
''' Checks the shared constants helpers and the common cipher wrapper; none of these tests touch a
''' database.
''' </summary>
Public Class ConstantsTests

    <Fact>
    Public Sub ConsoleUsersAreBothRoboFormAndGalraTroUsers()
        ' The console type passes both checks, while each single type passes only its own.
        Assert.True(JALVIRIOConstants.isRF(JALVIRIOConstants.UserType.console))
        Assert.True(JALVIRIOConstants.isGS(JALVIRIOConstants.UserType.console))
        Assert.True(JALVIRIOConstants.isRF(JALVIRIOConstants.UserType.RF))
        Assert.False(JALVIRIOConstants.isGS(JALVIRIOConstants.UserType.RF))
        Assert.False(JALVIRIOConstants.isRF(JALVIRIOConstants.UserType.GS))
        Assert.True(JALVIRIOConstants.isGS(JALVIRIOConstants.UserType.GS))
    End Sub

    <Fact>
    Public Sub OnlyAReadableDateOlderThanSevenDaysIsAWeekOld()
        ' Eight days back is past the seven-day limit and six is not; an empty or unparsable
        ' string yields False rather than throwing.
        Assert.True(JALVIRIOConstants.isMoreThanAWeekOld(Now.AddDays(-8).ToString()))
        Assert.False(JALVIRIOConstants.isMoreThanAWeekOld(Now.AddDays(-6).ToString()))
        Assert.False(JALVIRIOConstants.isMoreThanAWeekOld(""))
        Assert.False(JALVIRIOConstants.isMoreThanAWeekOld("not a date"))
    End Sub

    <Fact>
    Public Sub CommonCipherReadsWhatTheSharedLibraryWrites()
        Dim blC As New JALVIRIOCommon
        ' The wrapper must give the same ciphertext as the shared library for the same input and
        ' key, so a value stored by one is read back by the other.
        Dim stored As String = CALRAZO.Encryption.Encrypt("pw", "ENCRYPTION_KEY_PLACEHOLDER")
        Assert.Equal(stored, blC.Encrypt("pw", "ENCRYPTION_KEY_PLACEHOLDER"))
        Assert.Equal("pw", blC.Decrypt(stored, "ENCRYPTION_KEY_PLACEHOLDER"))
    End Sub

End Class
