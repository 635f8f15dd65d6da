''' <summary>
''' A branch program's use of the library: uploads two members to HQ, searches them by name and
''' looks the first one up asynchronously. The HQ address comes from App.config.
''' </summary>
Module Program

    Sub Main()
        Dim client As New Service()
        Console.WriteLine("HQ web service: " & client.Url)

        Dim members As New DataSet()
        Dim table As DataTable = members.Tables.Add("Member_Data")
        table.Columns.Add("MemberID", GetType(Integer))
        table.Columns.Add("MemberCode", GetType(String))
        table.Columns.Add("MemberFirstName", GetType(String))
        table.Columns.Add("MemberLastName", GetType(String))
        table.Columns.Add("MemberMobile", GetType(String))
        table.Rows.Add(1001, "M1001", "Somchai", "Srisuk", "0812345001")
        table.Rows.Add(1002, "M1002", "Malee", "Srisuk", "0812345002")
        Dim text As String = Nothing
        client.AddUpdateMembersAtHQ(1, 0, members, text)
        Console.WriteLine("Upload: " & text)

        Dim found() As Member_Data = Nothing
        Dim dsFound As DataSet = Nothing
        client.SearchMember(SearchMemberBy.MemberName, "srisuk", found, dsFound, text)
        ' found stays Nothing when no member matches, so an empty array takes its place for the
        ' loop.
        For Each member As Member_Data In If(found, New Member_Data() {})
            Console.WriteLine("  {0} {1} {2} {3}", member.MemberCode, member.MemberFirstName, member.MemberLastName, member.MemberMobile)
        Next
        Console.WriteLine("Search: " & text)
        If found Is Nothing Then Return

        Dim done As New ManualResetEvent(False)
        ' The handler is attached before GetMemberAsync is called, so the completion cannot be
        ' missed.
        AddHandler client.GetMemberCompleted,
            Sub(sender, e)
                If e.Error IsNot Nothing Then
                    Console.WriteLine("GetMemberAsync failed: " & e.Error.Message)
                ElseIf e.Result Then
                    Console.WriteLine("GetMemberAsync: {0} {1} {2} ({3})", e.memberData.MemberCode, e.memberData.MemberFirstName, e.memberData.MemberLastName, e.strResultText)
                Else
                    Console.WriteLine("GetMemberAsync: " & e.strResultText)
                End If
                done.Set()
            End Sub
        client.GetMemberAsync(0, found(0).MemberCode, Nothing, Nothing, Nothing, Nothing)
        ' Blocks Main until the handler has run; without it the process could end before the reply
        ' arrives.
        done.WaitOne()
    End Sub
End Module
