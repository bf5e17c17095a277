''' <summary>The start: log-in on the MariaDB entry of ServerConfig.ini.</summary>
Public Class StartTests
    Inherits ScreenTest

    <Fact>
    Public Sub LoginOnMariaDBTakesTheMySqlBranch()
        ' On the MariaDB entry, login sets selectedServer to MySQL and marks ADMIN with LOGIN_FLAG
        ' '*'.
        Dim m = Login()
        Assert.True(m.Visible)
        Assert.Equal("MySQL", Global.ASSET_MANAGER.My.MySettings.Default.selectedServer)
        Assert.Equal("*", Scalar("SELECT LOGIN_FLAG FROM ASSET_SYSTEM_USER WHERE USER_ID = 'ADMIN'"))
        Assert.Contains("Database : asset", m.lblStatus.Caption)
        ' Closing every window makes main log out, after which LOGIN_FLAG reads as Nothing.
        CloseAll()
        Assert.Null(Scalar("SELECT LOGIN_FLAG FROM ASSET_SYSTEM_USER WHERE USER_ID = 'ADMIN'"))
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Login("ADMIN", "wrong")
        Assert.Equal("รหัสผ่านไม่ถูกต้อง", LastMessage())
        ' A refused password leaves LOGIN_FLAG unset.
        Assert.Null(Scalar("SELECT LOGIN_FLAG FROM ASSET_SYSTEM_USER WHERE USER_ID = 'ADMIN'"))
    End Sub

End Class
