Imports Microsoft.Win32
Imports Xunit

Public Class RegistryTests

    <Fact>
    Public Sub GetRegSetting_ReadsTrimmedValueUnderBrinomexAndDefaultWhenMissing()
        Dim app As String = "BQTest" & Guid.NewGuid().ToString("N")
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\BRINOMEX\" & app & "\GENERAL")
            key.SetValue("Theme", "  Blue  ")
        End Using
        Try
            Assert.Equal("Blue", BQPTIntegration100.Registry60.gf_GetRegSetting(app, " GENERAL ", " Theme ", "Pear"))
            Assert.Equal("Pear", BQPTIntegration100.Registry60.gf_GetRegSetting(app, "MISSING", "Theme", "Pear"))
        Finally
            Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\BRINOMEX\" & app)
        End Try
    End Sub

End Class
