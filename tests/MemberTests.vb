''' <summary>The member operations, through Service against the stand-in HQ service.</summary>
<Collection("HQ")>
Public Class MemberTests

    ''' <summary>
    ''' The one HQFixture of the HQ collection. Every test shares one running service and its stored
    ''' data, so each test keeps to its own range of member IDs and codes (1xx, 2xx and so on) to
    ''' stay out of the others' rows.
    ''' </summary>
    Private ReadOnly hq As HQFixture

    Public Sub New(ByVal hq As HQFixture)
        Me.hq = hq
    End Sub

    <Fact>
    Public Sub MemberUploadAddsThenUpdates()
        Dim client As Service = hq.Client()
        ' text is ByRef and every call overwrites it, so each message assertion reads the call
        ' just before it.
        Dim text As String = Nothing
        ' The first upload inserts members 101 and 102. The second resends only 102 with a new
        ' last name, so the counts move from two added to one updated, and GetMember then reads
        ' the new name back.
        Assert.True(client.AddUpdateMembersAtHQ(1, 0, Members({101, "U101", "Anong", "Lee", "0810000101", 0}, {102, "U102", "Boon", "Kit", "0810000102", 0}), text))
        Assert.Equal("2 members added, 0 members updated.", text)
        Assert.True(client.AddUpdateMembersAtHQ(1, 0, Members({102, "U102", "Boon", "Kittisak", "0810000102", 0}), text))
        Assert.Equal("0 members added, 1 members updated.", text)
        Dim member As Member_Data = Nothing
        Dim ds As DataSet = Nothing
        Assert.True(client.GetMember(0, "U102", Nothing, member, ds, text))
        Assert.Equal("Kittisak", member.MemberLastName)
        ' A table not named Member_Data is refused with False and a message rather than an
        ' exception.
        Assert.False(client.AddUpdateMembersAtHQ(1, 0, DataSetOf("Members", {"MemberID"}, {103}), text))
        Assert.Equal("The DataSet holds no Member_Data table.", text)
    End Sub

    <Fact>
    Public Sub MemberSearchByNameMobileAndForRenewal()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        ' The result of this setup upload is not checked. 'zar' starts 201's first name and 202's
        ' last name, in a different case, so the MemberName search is expected to look at both
        ' names without regard to case; 203 has neither.
        client.AddUpdateMembersAtHQ(1, 0, Members({201, "S201", "Zarinee", "Dee", "0722000201", 0}, {202, "S202", "Pim", "Zaro", "0722000202", 1}, {203, "S203", "Nok", "Sa", "0733000203", 0}), text)
        Dim found() As Member_Data = Nothing
        Dim ds As DataSet = Nothing
        Assert.True(client.SearchMember(SearchMemberBy.MemberName, "zar", found, ds, text))
        ' OrderBy keeps the check independent of the order the rows come back in; the DataSet
        ' holds the same two rows.
        Assert.Equal({201, 202}, found.Select(Function(m) m.MemberID).OrderBy(Function(id) id))
        Assert.Equal(2, ds.Tables("Member_Data").Rows.Count)
        Assert.Equal("Found 2 members whose MemberName contains 'zar'.", text)
        ' 'pim zaro' spans first and last name with a space between, and matches 202 alone.
        Assert.True(client.SearchMember(SearchMemberBy.MemberName, "pim zaro", found, ds, text))
        Assert.Equal(202, found.Single().MemberID)
        ' The mobile prefix 0722 matches 201 and 202 but not 203's 0733 number.
        Assert.True(client.SearchMember(SearchMemberBy.MemberMobile, "0722", found, ds, text))
        Assert.Equal(2, found.Length)
        Assert.True(client.SearchMemberForCheckReNewMember(SearchMemberBy.MemberCode, "S203", found, ds, text))
        Assert.Equal("Nok", found.Single().MemberFirstName)
        Assert.Equal("0733000203", found.Single().MemberMobile)
        ' On no match the array comes back as Nothing, not empty, and the message names the field
        ' and the searched text.
        Assert.False(client.SearchMember(SearchMemberBy.MemberName, "nobody-by-this-name", found, ds, text))
        Assert.Null(found)
        Assert.Equal("No member whose MemberName contains 'nobody-by-this-name'.", text)
        Assert.False(client.SearchMemberForCheckReNewMember(SearchMemberBy.MemberCode, "", found, ds, text))
    End Sub

    <Fact>
    Public Sub MemberLookUpByCodeMobileAndID()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        client.AddUpdateMembersAtHQ(1, 0, Members({301, "L301", "Chai", "Wong", "0744000301", 1}, {302, "L302", "Dao", "Rat", "0744000302", 0}), text)
        Dim member As Member_Data = Nothing
        Dim ds As DataSet = Nothing
        ' First argument 0 looks up by code in the second argument and 1 by mobile in the third;
        ' the other key is passed as Nothing.
        Assert.True(client.GetMember(0, "L301", Nothing, member, ds, text))
        Assert.Equal(301, member.MemberID)
        Assert.Equal(1, member.Activated)
        Assert.True(client.GetMember(1, Nothing, "0744000302", member, ds, text))
        Assert.Equal("L302", member.MemberCode)
        Assert.Equal("L302", ds.Tables("Member_Data").Rows(0)("MemberCode"))
        ' GetMemberAndData uses the same key scheme as GetMember; only the member is checked here.
        Assert.True(client.GetMemberAndData(0, "L302", Nothing, True, True, 1, member, ds, text))
        Assert.Equal("Dao", member.MemberFirstName)
        ' RetrieveMemberDataSetFromMemberID returns rows only through the DataSet. ID 399 was
        ' never uploaded, so both lookups at the end fail.
        Assert.True(client.RetrieveMemberDataSetFromMemberID(301, False, False, 1, ds, text))
        Assert.Equal("Chai", ds.Tables("Member_Data").Rows(0)("MemberFirstName"))
        Assert.False(client.GetMember(0, "L399", Nothing, member, ds, text))
        ' A miss sets member back to Nothing, even though it held 302 from the call before.
        Assert.Null(member)
        Assert.Equal("No member with MemberCode L399.", text)
        Assert.False(client.RetrieveMemberDataSetFromMemberID(399, False, False, 1, ds, text))
    End Sub

    <Fact>
    Public Sub ActivationOnlyOnce()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        client.AddUpdateMembersAtHQ(1, 0, Members({401, "A401", "Ek", "Sri", "0755000401", 0}, {402, "A402", "Fah", "Sri", "0755000402", 0}), text)
        Dim member As Member_Data = Nothing
        Dim ds As DataSet = Nothing
        ' GetNotActivateMember finds a member only while Activated is 0; after the activation the
        ' same query fails and member is Nothing.
        Assert.True(client.GetNotActivateMember(0, "A401", Nothing, "2026-12-15", False, False, 1, member, ds, text))
        Assert.Equal(0, member.Activated)
        ' Activation by mobile (first argument 1). The message echoes the key it was given, and a
        ' second activation by code is refused.
        Assert.True(client.ActivateMember(1, Nothing, "0755000401", 1, "S01", "Shop one", member, ds, text))
        Assert.Equal(1, member.Activated)
        Assert.Equal("Member 0755000401 activated.", text)
        Assert.False(client.GetNotActivateMember(0, "A401", Nothing, "2026-12-15", False, False, 1, member, ds, text))
        Assert.Null(member)
        Assert.False(client.ActivateMember(0, "A401", Nothing, 1, "S01", "Shop one", member, ds, text))
        Assert.Equal("Member A401 is already activated.", text)
        Assert.True(client.GetNotActivateMember(0, "A402", Nothing, "2026-12-15", False, False, 1, member, ds, text))
        ' Member 403 is uploaded without an Activated column and its activation still succeeds, so
        ' a missing value counts as not yet activated.
        client.AddUpdateMembersAtHQ(1, 0, DataSetOf("Member_Data", {"MemberID", "MemberCode"}, {403, "A403"}), text)
        Assert.True(client.ActivateMember(0, "A403", Nothing, 1, "S01", "Shop one", member, ds, text))
    End Sub

    <Fact>
    Public Sub ClearRegisteredMobileDevicesOfOneMember()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        client.AddUpdateMembersAtHQ(1, 0, Members({501, "M501", "Gai", "Ta", "0766000501", 1}, {502, "M502", "Hom", "Ta", "0766000502", 1}), text)
        ' Devices go in through the general import under their own table name: member 501 has two,
        ' 502 has one.
        Dim devices As DataSet = DataSetOf("MobileDevice", {"MemberID", "DeviceID"}, {501, "phone-a"}, {501, "tablet-a"}, {502, "phone-b"})
        Assert.True(client.ImportRewardPointSummaryAtHQ(devices, text))
        Assert.True(client.ClearRegisterMobileDevice(501, Nothing, text))
        Assert.Equal("2 mobile devices of member 501 cleared.", text)
        Assert.True(client.ClearRegisterMobileDevice(502, Nothing, text))
        Assert.Equal("1 mobile devices of member 502 cleared.", text)
        ' An unknown member ID gives False and a message naming it.
        Assert.False(client.ClearRegisterMobileDevice(599, Nothing, text))
        Assert.Equal("No member with ID 599.", text)
    End Sub

    <Fact>
    Public Sub PointSummariesImportedAndFound()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        Dim points As DataSet = DataSetOf("SummaryPoint_Data", {"MemberID", "TotalPoint", "UpdatePoint"}, {601, 120.5D, #12/1/2026#}, {602, 30D, #12/2/2026#})
        Assert.True(client.ImportRewardPointSummaryAtHQ(points, text))
        Assert.Equal("Imported 2 rows in 1 tables.", text)
        Assert.Equal(2, points.Tables("SummaryPoint_Data").Rows.Count)
        Dim summary As SummaryPoint_Data = Nothing
        Assert.True(client.SearchSummaryPoint(601, summary, text))
        Assert.Equal(120.5D, summary.TotalPoint)
        Assert.Equal(#12/1/2026#, summary.UpdatePoint)
        Assert.True(client.SearchSummaryPoint(602, summary, text))
        Assert.Equal(30D, summary.TotalPoint)
        Assert.False(client.SearchSummaryPoint(699, summary, text))
        Assert.Equal("No point summary for member 699.", text)
        Assert.False(client.ImportRewardPointSummaryAtHQ(New DataSet(), text))
    End Sub

    <Fact>
    Public Sub AsyncCallsReportThroughCompleted()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        client.AddUpdateMembersAtHQ(1, 0, Members({701, "Y701", "Inta", "Yod", "0777000701", 0}, {702, "Y702", "Jan", "Yod", "0777000702", 0}), text)
        ' The handler is attached inside the start action before the async call begins, so a fast
        ' completion cannot be missed; Completed fails the test if nothing arrives within 60
        ' seconds.
        Dim member As GetMemberCompletedEventArgs = Completed(Of GetMemberCompletedEventArgs)(
            Sub(handler)
                AddHandler client.GetMemberCompleted, Sub(s, e) handler(e)
                client.GetMemberAsync(0, "Y701", Nothing, Nothing, Nothing, Nothing)
            End Sub)
        Assert.True(member.Result)
        Assert.Equal("Inta", member.memberData.MemberFirstName)
        Assert.Equal(1, member.dsMemberData.Tables(0).Rows.Count)
        Dim search As SearchMemberCompletedEventArgs = Completed(Of SearchMemberCompletedEventArgs)(
            Sub(handler)
                AddHandler client.SearchMemberCompleted, Sub(s, e) handler(e)
                ' The last argument is the userState, and it comes back unchanged as UserState.
                client.SearchMemberAsync(SearchMemberBy.MemberName, "yod", Nothing, Nothing, Nothing, "search")
            End Sub)
        Assert.Equal("search", search.UserState)
        Assert.Equal(2, search.memberData.Length)
        Assert.Equal("Found 2 members whose MemberName contains 'yod'.", search.strResultText)
        Dim log As WriteErrorLogFileCompletedEventArgs = Completed(Of WriteErrorLogFileCompletedEventArgs)(
            Sub(handler)
                AddHandler client.WriteErrorLogFileCompleted, Sub(s, e) handler(e)
                client.WriteErrorLogFileAsync("branch", "async line", "async.log")
            End Sub)
        Assert.True(log.Result)

        Dim unreachable As Service = hq.Client()
        ' Nothing listens on this port. The failure arrives as Error on the event arguments, and
        ' reading Result then throws TargetInvocationException.
        unreachable.Url = "http://localhost:" & HQFixture.FreePort() & "/Service.asmx"
        Dim failed As GetMemberCompletedEventArgs = Completed(Of GetMemberCompletedEventArgs)(
            Sub(handler)
                AddHandler unreachable.GetMemberCompleted, Sub(s, e) handler(e)
                unreachable.GetMemberAsync(0, "Y701", Nothing, Nothing, Nothing, Nothing)
            End Sub)
        Assert.NotNull(failed.Error)
        Assert.Throws(Of TargetInvocationException)(Function() failed.Result)

        ' This listener accepts connections but never answers, so the request stays pending until
        ' CancelAsync is called with the same userState it was started with.
        Dim silent As New TcpListener(Net.IPAddress.Loopback, 0)
        silent.Start()
        Try
            Dim waiting As Service = hq.Client()
            waiting.Url = "http://localhost:" & CType(silent.LocalEndpoint, Net.IPEndPoint).Port & "/Service.asmx"
            Dim cancelled As GetMemberCompletedEventArgs = Completed(Of GetMemberCompletedEventArgs)(
                Sub(handler)
                    AddHandler waiting.GetMemberCompleted, Sub(s, e) handler(e)
                    waiting.GetMemberAsync(0, "Y701", Nothing, Nothing, Nothing, Nothing, "slow")
                    ' The pause lets the request get under way before it is cancelled.
                    Thread.Sleep(500)
                    waiting.CancelAsync("slow")
                End Sub)
            Assert.True(cancelled.Cancelled)
            Assert.Equal("slow", cancelled.UserState)
        Finally
            ' The listener is stopped in Finally so its port is freed even when an assertion
            ' fails.
            silent.Stop()
        End Try
    End Sub
End Class
