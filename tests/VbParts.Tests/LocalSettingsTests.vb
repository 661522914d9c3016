''' <summary>
''' Local settings and saved credentials on this machine.
''' </summary>
Public Class LocalSettingsTests

    <Fact>
    Public Sub ConfigRoundTripsAndAMissingFileGivesDefaults()
        ' A unique code per run keeps this run's config file apart from any other, so the file
        ' does not exist yet.
        Dim code = "backend-test-" & Guid.NewGuid().ToString("N")
        Dim cfg As New ConfigMgr(code)
        Try
            Assert.False(IO.File.Exists(cfg.ConfigPath))
            ' With no file present, the properties read as their defaults.
            Assert.Equal(9.0, cfg.FontSize)
            Assert.Equal("Thumb.db,*.tmp", cfg.UploadIgnoreList)
            cfg.RectidocURL = "http://127.0.0.1:8080/"
            cfg.FontSize = 11
            cfg.DisplayMyTask = False
            cfg.ColumnSetting("grid1") = "name:100"
            cfg.CustomConfig("theme") = "dark"
            ' Nothing is written until SaveConfig. A new ConfigMgr with the same code then reads
            ' the values back.
            cfg.SaveConfig()

            Dim back As New ConfigMgr(code)
            Assert.Equal("http://127.0.0.1:8080/", back.RectidocURL)
            Assert.Equal(11.0, back.FontSize)
            Assert.False(back.DisplayMyTask)
            Assert.Equal("name:100", back.ColumnSetting("grid1"))
            Assert.Equal("dark", back.CustomConfig("theme"))
            ' A custom key that was never set reads as an empty string rather than throwing.
            Assert.Equal("", back.CustomConfig("missing"))
        Finally
            ' The whole folder holding the config is deleted recursively, even when an assertion
            ' fails.
            IO.Directory.Delete(IO.Path.GetDirectoryName(cfg.ConfigPath), True)
        End Try
    End Sub

    <Fact>
    Public Sub SavedCredentialsComeBackAsTheyWereSaved()
        Dim mgr As New UserInfoMgr
        ' The saved entry is cleared in Finally, so a failed assertion leaves no credentials
        ' behind. The password's space and symbol must come back unchanged.
        mgr.Save(New UserInfo With {.LoginUid = "admin", .LoginPwd = "p@ss word", .Domain = "2"})
        Try
            Assert.True(mgr.IsSaved())
            Dim saved = mgr.GetSaved()
            Assert.Equal("admin", saved.LoginUid)
            Assert.Equal("p@ss word", saved.LoginPwd)
            Assert.Equal("2", saved.Domain)
        Finally
            mgr.ClearSaved()
        End Try
        Assert.False(mgr.IsSaved())
    End Sub

    <Fact>
    Public Sub EncryptedTextNeedsItsKey()
        Dim secret = Encryptor.EncryptString("token-1", "key-a")
        Assert.NotEqual("token-1", secret)
        Assert.Equal("token-1", Encryptor.DecryptString(secret, "key-a"))
        ' Decrypting with the wrong key must throw a CryptographicException or a subclass of it,
        ' which is why ThrowsAny is used.
        Assert.ThrowsAny(Of Security.Cryptography.CryptographicException)(Function() Encryptor.DecryptString(secret, "key-b"))
        ' Non-ASCII text has to survive the round trip unchanged.
        Assert.Equal("café", Encryptor.DecryptString(Encryptor.EncryptString("café", "key-a"), "key-a"))
    End Sub
End Class
