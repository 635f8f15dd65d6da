' Stand-in for the HQ web service: answers every operation of the library's Service client with
' the same names, parameters and XML namespace, from what the call sent and from the Store.

<WebService([Namespace]:="pRoMiSeSystem")>
Public Class Service
    Inherits WebService

    <WebMethod()>
    Public Function ExportDataSetToBranch(<XmlArrayItem("DataSet")> ByRef dsResultList() As DataSet, ByVal RegionID As Integer, ByRef xResultText As String) As Boolean
        Dim names() As String
        SyncLock Store.Data
            names = Store.Data.Tables.Cast(Of DataTable)().Select(Function(t) t.TableName).ToArray()
        End SyncLock
        If names.Length = 0 Then
            xResultText = "Nothing is stored at HQ to export."
            Return False
        End If
        dsResultList = names.Select(Function(name) Store.ToDataSet(Store.Rows(name, Function(r) Not r.Table.Columns.Contains("RegionID") OrElse Store.Has(r, "RegionID", RegionID)))).ToArray()
        xResultText = String.Format("Exported {0} tables with {1} rows for region {2}.", names.Length, dsResultList.Sum(Function(ds) Store.RowCount(ds)), RegionID)
        Return True
    End Function

    <WebMethod()>
    Public Function AutoUpdateDataSetToHQ(ByRef dsResult As DataSet, ByVal xResultText As String) As Boolean
        Return Import(dsResult, Nothing)
    End Function

    <WebMethod()>
    Public Function ImportRewardPointSummaryAtHQ(ByRef dsData As DataSet, ByRef xResultText As String) As Boolean
        Return Import(dsData, xResultText)
    End Function

    <WebMethod()>
    Public Function ImportSummarySaleByDateToHQ(ByRef dsData As DataSet, ByRef xResultText As String) As Boolean
        Return Import(dsData, xResultText)
    End Function

    <WebMethod()>
    Public Function SearchMemberForCheckReNewMember(ByVal searchBy As SearchMemberBy, ByVal paramSearch As String, ByRef memberData() As Member_Data, ByRef dsMemberData As DataSet, ByRef strResultText As String) As Boolean
        Return SearchMember(searchBy, paramSearch, memberData, dsMemberData, strResultText)
    End Function

    <WebMethod()>
    Public Function SearchMember(ByVal searchBy As SearchMemberBy, ByVal paramSearch As String, ByRef memberData() As Member_Data, ByRef dsMemberData As DataSet, ByRef strResultText As String) As Boolean
        memberData = Nothing
        If String.IsNullOrEmpty(paramSearch) Then
            strResultText = "No search text was given."
            Return False
        End If
        Dim columns() As String = If(searchBy = SearchMemberBy.MemberName, {"MemberFirstName", "MemberLastName"}, {searchBy.ToString()})
        Dim found() As DataRow = Store.Rows("Member_Data", Function(r) String.Join(" ", columns.Select(Function(c) r(c))).IndexOf(paramSearch, StringComparison.OrdinalIgnoreCase) >= 0)
        If found.Length = 0 Then
            strResultText = String.Format("No member whose {0} contains '{1}'.", searchBy, paramSearch)
            Return False
        End If
        memberData = found.Select(Function(r) Store.Fill(Of Member_Data)(r)).ToArray()
        dsMemberData = Store.ToDataSet(found)
        strResultText = String.Format("Found {0} members whose {1} contains '{2}'.", found.Length, searchBy, paramSearch)
        Return True
    End Function

    <WebMethod()>
    Public Function GetMember(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByRef memberData As Member_Data, ByRef dsMemberData As DataSet, ByRef strResultText As String) As Boolean
        Return FindMember(searchBy, memberCode, memberMobile, False, False, memberData, dsMemberData, strResultText)
    End Function

    <WebMethod()>
    Public Function GetMemberAndData(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByRef memberData As Member_Data, ByRef dsMemberData As DataSet, ByRef strResultText As String) As Boolean
        Return FindMember(searchBy, memberCode, memberMobile, False, False, memberData, dsMemberData, strResultText)
    End Function

    <WebMethod()>
    Public Function GetNotActivateMember(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal saleDate As String, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByRef memberData As Member_Data, ByRef dsMemberData As DataSet, ByRef strResultText As String) As Boolean
        Return FindMember(searchBy, memberCode, memberMobile, True, False, memberData, dsMemberData, strResultText)
    End Function

    <WebMethod()>
    Public Function ActivateMember(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal shopId As Integer, ByVal shopCode As String, ByVal shopName As String, ByRef memberData As Member_Data, ByRef dsMemberData As DataSet, ByRef strResultText As String) As Boolean
        Return FindMember(searchBy, memberCode, memberMobile, True, True, memberData, dsMemberData, strResultText)
    End Function

    <WebMethod()>
    Public Function RetrieveMemberDataSetFromMemberID(ByVal memberID As Integer, ByVal isIncludeUDD As Boolean, ByVal isIncludeHistoryChangeMember As Boolean, ByVal fromShopID As Integer, ByRef dsMemberData As DataSet, ByRef strResultText As String) As Boolean
        Dim found() As DataRow = Store.Rows("Member_Data", Function(r) Store.Has(r, "MemberID", memberID))
        If found.Length = 0 Then
            strResultText = String.Format("No member with ID {0}.", memberID)
            Return False
        End If
        dsMemberData = Store.ToDataSet(found)
        strResultText = String.Format("Member {0} found.", memberID)
        Return True
    End Function

    <WebMethod()>
    Public Function AddUpdateMembersAtHQ(ByVal fromShopID As Integer, ByVal destinationShopID As Integer, ByVal dsData As DataSet, ByRef xResultText As String) As Boolean
        If dsData Is Nothing OrElse Not dsData.Tables.Contains("Member_Data") Then
            xResultText = "The DataSet holds no Member_Data table."
            Return False
        End If
        Dim added, updated As Integer
        Store.Merge(dsData.Tables("Member_Data"), added, updated)
        xResultText = String.Format("{0} members added, {1} members updated.", added, updated)
        Return True
    End Function

    <WebMethod()>
    Public Function SearchSummaryPoint(ByVal memberID As Integer, ByRef memberData As SummaryPoint_Data, ByRef strResultText As String) As Boolean
        Dim found() As DataRow = Store.Rows("SummaryPoint_Data", Function(r) Store.Has(r, "MemberID", memberID))
        If found.Length = 0 Then
            strResultText = String.Format("No point summary for member {0}.", memberID)
            Return False
        End If
        memberData = Store.Fill(Of SummaryPoint_Data)(found(0))
        strResultText = String.Format("Member {0} has {1} points.", memberID, memberData.TotalPoint)
        Return True
    End Function

    <WebMethod()>
    Public Function Prepaid_PrepaidCardInfo(ByVal cardID As Integer, ByVal cardProductLevelID As Integer, ByRef cardData As PrepaidInfo_Data, ByRef strResultText As String) As Boolean
        Return FindCard(Function(r) Store.Has(r, "CardID", cardID) AndAlso Store.Has(r, "CardProductLevelID", cardProductLevelID), "ID " & cardID, cardData, Nothing, strResultText)
    End Function

    <WebMethod()>
    Public Function Prepaid_PrepaidCardInfoFromCardNo(ByVal cardNo As String, ByVal currentDate As Date, ByRef cardData As PrepaidInfo_Data, ByRef strResultText As String) As Boolean
        Return FindCard(Function(r) Store.Has(r, "CardNo", cardNo), "number " & cardNo, cardData, Nothing, strResultText)
    End Function

    <WebMethod()>
    Public Function Prepaid_GetPrepaidListFromMember(ByVal memberID As Integer, ByRef prepaidDataList() As PrepaidInfo_Data, ByRef dsPrepaidData As DataSet, ByRef strResultText As String) As Boolean
        Return FindCards(Function(r) Store.Has(r, "MemberID", memberID), "of member " & memberID, prepaidDataList, dsPrepaidData, strResultText)
    End Function

    <WebMethod()>
    Public Function Prepaid_SearchPrepaidListFromCardNo(ByVal cardNo As String, ByRef prepaidDataList() As PrepaidInfo_Data, ByRef dsPrepaidData As DataSet, ByRef strResultText As String) As Boolean
        Return FindCards(Function(r) Convert.ToString(r("CardNo")).IndexOf(If(cardNo, ""), StringComparison.OrdinalIgnoreCase) >= 0, "whose number contains " & cardNo, prepaidDataList, dsPrepaidData, strResultText)
    End Function

    <WebMethod()>
    Public Function Prepaid_GetPrepaidData(ByVal cardNo As String, ByVal currentDate As Date, ByRef prepaidData As PrepaidInfo_Data, ByRef dsPrepaidData As DataSet, ByRef strResultText As String) As Boolean
        Return FindCard(Function(r) Store.Has(r, "CardNo", cardNo), "number " & cardNo, prepaidData, dsPrepaidData, strResultText)
    End Function

    <WebMethod()>
    Public Function Prepaid_GetPrepaidDataFromCardID(ByVal cardID As Integer, ByVal cardProductLevelID As Integer, ByVal currentDate As Date, ByRef prepaidData As PrepaidInfo_Data, ByRef dsPrepaidData As DataSet, ByRef strResultText As String) As Boolean
        Return FindCard(Function(r) Store.Has(r, "CardID", cardID) AndAlso Store.Has(r, "CardProductLevelID", cardProductLevelID), "ID " & cardID, prepaidData, dsPrepaidData, strResultText)
    End Function

    <WebMethod()>
    Public Function PromotionPackage_GetPromotionPackageFromMemberID(ByVal memberID As Integer, ByVal currentDate As Date, ByRef dsPromotionPackageData As DataSet, ByRef strResultText As String) As Boolean
        Dim found() As DataRow = Store.Rows("packagedetail", Function(r) Store.Has(r, "MemberID", memberID))
        If found.Length = 0 Then
            strResultText = String.Format("Member {0} has no package.", memberID)
            Return False
        End If
        dsPromotionPackageData = Store.ToDataSet(found)
        strResultText = String.Format("Member {0} has {1} packages.", memberID, found.Length)
        Return True
    End Function

    <WebMethod()>
    Public Function PromotionPackage_GetPromotionPackageFromPackageID(ByVal packageID As Integer, ByVal productLevelID As Integer, ByRef dsPromotionPackageData As DataSet, ByRef strResultText As String) As Boolean
        Dim ofPackage As Func(Of DataRow, Boolean) = Function(r) Store.Has(r, "PackageID", packageID) AndAlso Store.Has(r, "ProductLevelID", productLevelID)
        Dim found() As DataRow = Store.Rows("packagedetail", ofPackage)
        If found.Length = 0 Then
            strResultText = String.Format("No package {0} at product level {1}.", packageID, productLevelID)
            Return False
        End If
        Dim history() As DataRow = Store.Rows("Packagehistory", ofPackage)
        dsPromotionPackageData = Store.ToDataSet(found, history)
        strResultText = String.Format("Package {0} found with {1} history rows.", packageID, history.Length)
        Return True
    End Function

    <WebMethod()>
    Public Function UpdateSoftwareVersion(ByVal ComputerID As Integer, ByVal ProductLevelID As Integer, ByVal IPAddress As String, ByVal FrontVersion As String, ByVal FrontFileDate As String, ByVal FrontUpdateDate As String, ByVal backOfficeVersion As String, ByVal backOfficeFileDate As String, ByVal backOfficeUpdateDate As String, ByVal InvVersion As String, ByVal InvFileDate As String, ByVal InvUpdateDate As String, ByRef strResultText As String) As Boolean
        Dim table As New DataTable("UpdateSoftwareVersion")
        Dim values() As Object = {ComputerID, ProductLevelID, IPAddress, FrontVersion, FrontFileDate, FrontUpdateDate, backOfficeVersion, backOfficeFileDate, backOfficeUpdateDate, InvVersion, InvFileDate, InvUpdateDate}
        For Each name As String In {"ComputerID", "ProductLevelID", "IPAddress", "FrontVersion", "FrontFileDate", "FrontUpdateDate", "backOfficeVersion", "backOfficeFileDate", "backOfficeUpdateDate", "InvVersion", "InvFileDate", "InvUpdateDate"}
            table.Columns.Add(name, GetType(String))
        Next
        SyncLock Store.Data
            Dim stored() As DataRow = Store.Rows(table.TableName, Function(r) Store.Has(r, "ComputerID", ComputerID) AndAlso Store.Has(r, "ProductLevelID", ProductLevelID))
            If stored.Length > 0 Then
                stored(0).ItemArray = values
            Else
                table.Rows.Add(values)
                Store.Merge(table, 0, 0)
            End If
            strResultText = String.Format("Software version of computer {0} at product level {1} {2}.", ComputerID, ProductLevelID, If(stored.Length > 0, "updated", "added"))
        End SyncLock
        Return True
    End Function

    <WebMethod()>
    Public Function GetSoftwareVersion(ByVal programTypeID As Integer, ByRef softwareData As Softwareversion_Data, ByRef strResultText As String) As Boolean
        Dim found() As DataRow = Store.Rows("Softwareversion_Data", Function(r) Store.Has(r, "ProgramTypeID", programTypeID))
        If found.Length = 0 Then
            strResultText = String.Format("No software version for program type {0}.", programTypeID)
            Return False
        End If
        softwareData = Store.Fill(Of Softwareversion_Data)(found(0))
        strResultText = String.Format("Program type {0} is at version {1}.", programTypeID, softwareData.FileVersion)
        Return True
    End Function

    <WebMethod()>
    Public Function ContentLastUpdate(ByVal shopID As Integer, ByVal sectionID As Integer, ByVal limitContent As Integer, ByRef contentData() As News_CategoryData, ByRef strResultText As String) As Boolean
        If Store.Rows("News_SectionData", Function(r) Store.Has(r, "SectionID", sectionID)).Length = 0 Then
            strResultText = String.Format("Section {0} is not stored.", sectionID)
            Return False
        End If
        Dim items As IEnumerable(Of News_ContentData) = Store.Rows("News_ContentData", Function(r) Store.Has(r, "SectionID", sectionID) AndAlso Store.Has(r, "Published", 1)).Select(Function(r) Store.Fill(Of News_ContentData)(r))
        contentData = items.OrderByDescending(Function(c) c.Modified).GroupBy(Function(c) c.CategoryID).Select(Function(g) NewsCategory(sectionID, g.Key, g.Take(limitContent).ToArray(), g.Count())).ToArray()
        strResultText = String.Format("Section {0}: {1} categories, {2} published items.", sectionID, contentData.Length, contentData.Sum(Function(c) c.ContentTotal))
        Return True
    End Function

    <WebMethod()>
    Public Function ContentSection(ByVal sectionData() As News_SectionData, ByRef strResultText As String) As Boolean
        If sectionData Is Nothing OrElse sectionData.Length = 0 Then
            strResultText = "No section was given."
            Return False
        End If
        Dim added, updated As Integer
        Store.StoreObjects(sectionData, added, updated)
        strResultText = String.Format("{0} sections added, {1} sections updated.", added, updated)
        Return True
    End Function

    <WebMethod()>
    Public Function Member_UpdatePackage(ByVal objPackage() As Packagehistory, ByRef resultText As String) As Boolean
        If objPackage Is Nothing OrElse objPackage.Length = 0 Then
            resultText = "No package history was given."
            Return False
        End If
        Dim added, updated As Integer
        Store.StoreObjects(objPackage, added, updated)
        resultText = String.Format("{0} package histories added, {1} updated.", added, updated)
        Return True
    End Function

    <WebMethod()>
    Public Function Payment_Paybyvoucher(ByRef dsData As DataSet, ByRef resultText As String) As Boolean
        Return Import(dsData, resultText)
    End Function

    <WebMethod()>
    Public Function WriteErrorLogFile(ByVal errorFrom As String, ByVal errorString As String, ByVal logFileName As String) As Boolean
        If String.IsNullOrEmpty(logFileName) OrElse logFileName.IndexOfAny({"/"c, "\"c}) >= 0 OrElse logFileName = ".." Then Return False
        Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
        Directory.CreateDirectory(folder)
        SyncLock Store.Data
            File.AppendAllText(Path.Combine(folder, logFileName), String.Format("{0:yyyy-MM-dd HH:mm:ss}{1}{2}{1}{3}{4}", Date.Now, vbTab, errorFrom, errorString, Environment.NewLine))
        End SyncLock
        Return True
    End Function

    <WebMethod()>
    Public Function ClearRegisterMobileDevice(ByVal MemberId As Integer, ByVal ds As DataSet, ByRef xResultText As String) As Boolean
        If Store.Rows("Member_Data", Function(r) Store.Has(r, "MemberID", MemberId)).Length = 0 Then
            xResultText = String.Format("No member with ID {0}.", MemberId)
            Return False
        End If
        Dim devices() As DataRow
        SyncLock Store.Data
            devices = Store.Rows("MobileDevice", Function(r) Store.Has(r, "MemberID", MemberId))
            For Each device As DataRow In devices
                device.Table.Rows.Remove(device)
            Next
        End SyncLock
        xResultText = String.Format("{0} mobile devices of member {1} cleared.", devices.Length, MemberId)
        Return True
    End Function

    <WebMethod()>
    Public Function ImportEVoucherSyncLogDataSetToHQ(ByRef dsData As DataSet, ByRef xResultText As String) As Boolean
        Return Import(dsData, xResultText)
    End Function

    <WebMethod()>
    Public Function ImportSaleTransactionCRM(ByRef SyncJSonString As String, ByRef ResponseText As String, ByVal dsSet As DataSet, ByVal JSonData As String) As Boolean
        If Not Import(dsSet, ResponseText) Then Return False
        SyncJSonString = New JavaScriptSerializer().Serialize(dsSet.Tables.Cast(Of DataTable)().ToDictionary(Function(t) t.TableName, Function(t) t.Rows.Count))
        Return True
    End Function

    <WebMethod()>
    Public Function ImportDataCRMToHQ(ByRef dsData As DataSet, ByRef xResultText As String) As Boolean
        Return Import(dsData, xResultText)
    End Function

    ''' <summary>Merges every table of a DataSet into the store; an empty one is refused.</summary>
    Private Function Import(ByVal ds As DataSet, ByRef resultText As String) As Boolean
        If Store.RowCount(ds) = 0 Then
            resultText = "The DataSet is empty or missing."
            Return False
        End If
        Dim rows As Integer = Store.MergeAll(ds)
        resultText = String.Format("Imported {0} rows in {1} tables.", rows, ds.Tables.Count)
        Return True
    End Function

    ''' <summary>
    ''' The member whose MemberCode (searchBy 0) or MemberMobile (1) is the value given. With
    ''' notActivated only a member whose Activated is 0 or was never sent answers; activate then
    ''' sets it to 1.
    ''' </summary>
    Private Function FindMember(ByVal searchBy As Integer, ByVal memberCode As String, ByVal memberMobile As String, ByVal notActivated As Boolean, ByVal activate As Boolean, ByRef memberData As Member_Data, ByRef dsMemberData As DataSet, ByRef strResultText As String) As Boolean
        memberData = Nothing
        Dim column As String = If(searchBy = 0, "MemberCode", If(searchBy = 1, "MemberMobile", Nothing))
        Dim value As String = If(searchBy = 0, memberCode, memberMobile)
        If column Is Nothing Then
            strResultText = String.Format("searchBy {0} is neither 0 (member code) nor 1 (mobile).", searchBy)
            Return False
        End If
        SyncLock Store.Data
            Dim found() As DataRow = Store.Rows("Member_Data", Function(r) Store.Has(r, column, value))
            If found.Length = 0 Then
                strResultText = String.Format("No member with {0} {1}.", column, value)
                Return False
            End If
            If notActivated AndAlso Not (IsDBNull(found(0)("Activated")) OrElse Store.Has(found(0), "Activated", 0)) Then
                strResultText = String.Format("Member {0} is already activated.", value)
                Return False
            End If
            If activate Then found(0)("Activated") = 1
            memberData = Store.Fill(Of Member_Data)(found(0))
            dsMemberData = Store.ToDataSet({found(0)})
        End SyncLock
        strResultText = String.Format("Member {0} {1}.", value, If(activate, "activated", "found"))
        Return True
    End Function

    ''' <summary>The card that passes the test, with its row in a DataSet.</summary>
    Private Function FindCard(ByVal test As Func(Of DataRow, Boolean), ByVal what As String, ByRef cardData As PrepaidInfo_Data, ByRef dsPrepaidData As DataSet, ByRef strResultText As String) As Boolean
        Dim found() As DataRow = Store.Rows("PrepaidInfo_Data", test)
        If found.Length = 0 Then
            strResultText = "No prepaid card with " & what & "."
            Return False
        End If
        cardData = Store.Fill(Of PrepaidInfo_Data)(found(0))
        dsPrepaidData = Store.ToDataSet({found(0)})
        strResultText = String.Format("Card {0} holds {1}.", cardData.CardNo, cardData.CurrentAmount)
        Return True
    End Function

    ''' <summary>Every card that passes the test, as objects and as a DataSet.</summary>
    Private Function FindCards(ByVal test As Func(Of DataRow, Boolean), ByVal what As String, ByRef prepaidDataList() As PrepaidInfo_Data, ByRef dsPrepaidData As DataSet, ByRef strResultText As String) As Boolean
        Dim found() As DataRow = Store.Rows("PrepaidInfo_Data", test)
        If found.Length = 0 Then
            strResultText = "No prepaid card " & what & "."
            Return False
        End If
        prepaidDataList = found.Select(Function(r) Store.Fill(Of PrepaidInfo_Data)(r)).ToArray()
        dsPrepaidData = Store.ToDataSet(found)
        strResultText = String.Format("{0} prepaid cards {1}.", found.Length, what)
        Return True
    End Function

    ''' <summary>A category of a section with its newest items, titled from the stored category.</summary>
    Private Function NewsCategory(ByVal sectionID As Integer, ByVal categoryID As Integer, ByVal items() As News_ContentData, ByVal total As Integer) As News_CategoryData
        Dim stored() As DataRow = Store.Rows("News_CategoryData", Function(r) Store.Has(r, "CategoryID", categoryID))
        Dim category As News_CategoryData = If(stored.Length > 0, Store.Fill(Of News_CategoryData)(stored(0)), New News_CategoryData())
        category.SectionID = sectionID
        category.CategoryID = categoryID
        category.ContentDetail = items
        category.ContentTotal = total
        Return category
    End Function
End Class
