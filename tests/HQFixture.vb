''' <summary>
''' Starts the built stand-in HQ service with mono on a free localhost port, waits until it
''' answers, and ends it after the tests of the HQ collection.
''' </summary>
Public Class HQFixture
    Implements IDisposable

    Public ReadOnly SiteRoot As String
    Public ReadOnly Url As String
    Private ReadOnly host As Process

    Public Sub New()
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(folder, "stubs", "HQService", "bin", "HQService.exe"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        SiteRoot = Path.Combine(folder, "stubs", "HQService")
        Dim prefix As String = "http://localhost:" & FreePort() & "/"
        Url = prefix & "Service.asmx"
        host = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" {2}", Path.Combine(SiteRoot, "bin", "HQService.exe"), SiteRoot, prefix)) With {.UseShellExecute = False})
        Dim deadline As Date = Date.Now.AddMinutes(2)
        Do
            Try
                Using web As New WebClient()
                    web.DownloadString(Url & "?wsdl")
                End Using
                Exit Do
            Catch ex As WebException When Date.Now < deadline AndAlso Not host.HasExited
                Thread.Sleep(500)
            End Try
        Loop
    End Sub

    ''' <summary>A new client pointed at the stand-in.</summary>
    Public Function Client() As Service
        Return New Service() With {.Url = Url}
    End Function

    ''' <summary>A localhost port that nothing listens on.</summary>
    Public Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Return port
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not host.HasExited Then host.Kill()
        host.WaitForExit()
    End Sub
End Class

<CollectionDefinition("HQ")>
Public Class HQCollection
    Implements ICollectionFixture(Of HQFixture)
End Class

''' <summary>Tables as a branch program sends them.</summary>
Public Module Tables

    ''' <summary>A DataSet with one table; the first row names the columns, the others are rows.</summary>
    Public Function DataSetOf(ByVal tableName As String, ByVal columns() As String, ByVal ParamArray rows()() As Object) As DataSet
        Dim ds As New DataSet()
        Dim table As DataTable = ds.Tables.Add(tableName)
        For i As Integer = 0 To columns.Length - 1
            table.Columns.Add(columns(i), If(rows.Length > 0, rows(0)(i).GetType(), GetType(String)))
        Next
        For Each row As Object() In rows
            table.Rows.Add(row)
        Next
        Return ds
    End Function

    ''' <summary>A Member_Data table of members given as ID, code, first name, last name, mobile, activated.</summary>
    Public Function Members(ByVal ParamArray rows()() As Object) As DataSet
        Return DataSetOf("Member_Data", {"MemberID", "MemberCode", "MemberFirstName", "MemberLastName", "MemberMobile", "Activated"}, rows)
    End Function

    ''' <summary>Starts an async call with the Completed handler it is given and waits for that handler.</summary>
    Public Function Completed(Of T As ComponentModel.AsyncCompletedEventArgs)(ByVal start As Action(Of Action(Of T))) As T
        Dim result As T = Nothing
        Dim done As New ManualResetEventSlim()
        start(Sub(e)
                  result = e
                  done.Set()
              End Sub)
        Assert.True(done.Wait(TimeSpan.FromSeconds(60)), "Completed was not raised")
        Return result
    End Function
End Module
