''' <summary>Where a new client points and when it sends the default credentials; no server.</summary>
Public Class EndpointTests

    Private Const SettingUrl As String = "http://localhost:8080/Service.asmx"

    <Fact>
    Public Sub NewClientTakesTheSettingAndDefaultCredentialsForLocalhost()
        Dim client As New Service()
        Assert.Equal(SettingUrl, client.Url)
        Assert.True(client.UseDefaultCredentials)
    End Sub

    <Fact>
    Public Sub LeavingLocalhostDropsDefaultCredentialsUnlessTheCallerSetThem()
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
        Assert.Throws(Of UriFormatException)(Sub() client.Url = "Service.asmx")
        Assert.Equal(SettingUrl, client.Url)
    End Sub
End Class
