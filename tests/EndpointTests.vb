''' <summary>Where a new client points, when it sends the default credentials, and a call that fails; no server.</summary>
Public Class EndpointTests

    Private Const SettingUrl As String = "http://localhost:8080/Service.asmx"

    <Fact>
    Public Sub NewClientTakesTheSettingAndDefaultCredentialsForLocalhost()
        ' A client made with no arguments is expected to take the configured localhost address on
        ' port 8080 and to have default credentials on.
        Dim client As New Service()
        Assert.Equal(SettingUrl, client.Url)
        Assert.True(client.UseDefaultCredentials)
    End Sub

    <Fact>
    Public Sub LeavingLocalhostDropsDefaultCredentialsUnlessTheCallerSetThem()
        ' Changing only the port (no port means 80 for http) or only the host turns default
        ' credentials off, unless the caller set them before changing Url.
        Dim lowPort As New Service()
        lowPort.Url = "http://localhost/Service.asmx"
        Assert.False(lowPort.UseDefaultCredentials)
        Dim remote As New Service()
        remote.Url = "http://hq.example.com:8080/Service.asmx"
        Assert.False(remote.UseDefaultCredentials)
        Dim chosen As New Service()
        chosen.UseDefaultCredentials = True
        chosen.Url = "http://hq.example.com:8080/Service.asmx"
        Assert.True(chosen.UseDefaultCredentials)
    End Sub

    <Fact>
    Public Sub UrlThatIsNoAbsoluteUriIsRefusedAndTheOldOneKept()
        Dim client As New Service()
        ' The relative address must throw, and the setter must leave the earlier Url in place.
        Assert.Throws(Of UriFormatException)(Sub() client.Url = "Service.asmx")
        Assert.Equal(SettingUrl, client.Url)
    End Sub

    <Fact>
    Public Sub FailedBlockingCallThrowsAndLeavesTheByRefValues()
        Dim client As New Service()
        ' Nothing listens on this port, so the call fails before any ByRef value is written.
        client.Url = "http://localhost:" & HQFixture.FreePort() & "/Service.asmx"
        Dim ds As New DataSet("branch")
        Dim text As String = "before"
        Assert.Throws(Of WebException)(Function() client.ImportDataCRMToHQ(ds, text))
        Assert.Equal("branch", ds.DataSetName)
        Assert.Equal("before", text)
    End Sub
End Class
