''' <summary>The prepaid, package, version, news, sync, voucher and log operations, against the stand-in.</summary>
<Collection("HQ")>
Public Class OperationTests

    ''' <summary>
    ''' Shares the HQ collection's running service with the member tests, so each test here keeps to
    ''' keys that no other test writes.
    ''' </summary>
    Private ReadOnly hq As HQFixture

    Public Sub New(ByVal hq As HQFixture)
        Me.hq = hq
    End Sub

    <Fact>
    Public Sub PrepaidCardsByIDNumberAndMember()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        ' Cards 801 and 802 belong to member 880 at product level 1; card 803 belongs to member
        ' 881 at level 2.
        Dim cards As DataSet = DataSetOf("PrepaidInfo_Data", {"CardID", "CardProductLevelID", "CardNo", "MemberID", "CurrentAmount"},
            {801, 1, "PC-0801-A", 880, 500.25D}, {802, 1, "PC-0802-B", 880, 20D}, {803, 2, "PC-0803-C", 881, 0D})
        Assert.True(client.ImportDataCRMToHQ(cards, text))
        Dim card As PrepaidInfo_Data = Nothing
        Dim list() As PrepaidInfo_Data = Nothing
        Dim ds As DataSet = Nothing
        Assert.True(client.Prepaid_PrepaidCardInfo(801, 1, card, text))
        Assert.Equal(500.25D, card.CurrentAmount)
        ' Lookup is by card ID and product level. Card 801 is stored at level 1, so asking for
        ' level 2 fails.
        Assert.False(client.Prepaid_PrepaidCardInfo(801, 2, card, text))
        ' Lookups by card number also take a date; the number alone picks card 802 here.
        Assert.True(client.Prepaid_PrepaidCardInfoFromCardNo("PC-0802-B", Date.Today, card, text))
        Assert.Equal(802, card.CardID)
        ' Only the cards of member 880 come back; they are sorted before comparing.
        Assert.True(client.Prepaid_GetPrepaidListFromMember(880, list, ds, text))
        Assert.Equal({801, 802}, list.Select(Function(c) c.CardID).OrderBy(Function(id) id))
        ' The lowercase fragment 'pc-080' matches all three numbers, so the search ignores case
        ' and matches part of the number.
        Assert.True(client.Prepaid_SearchPrepaidListFromCardNo("pc-080", list, ds, text))
        Assert.Equal(3, ds.Tables("PrepaidInfo_Data").Rows.Count)
        Assert.True(client.Prepaid_GetPrepaidData("PC-0803-C", Date.Today, card, ds, text))
        Assert.Equal(881, card.MemberID)
        Assert.Equal("PC-0803-C", ds.Tables(0).Rows(0)("CardNo"))
        Assert.True(client.Prepaid_GetPrepaidDataFromCardID(803, 2, Date.Today, card, ds, text))
        Assert.Equal("PC-0803-C", card.CardNo)
        ' An unknown card number gives False and a message naming it.
        Assert.False(client.Prepaid_GetPrepaidData("PC-0899", Date.Today, card, ds, text))
        Assert.Equal("No prepaid card with number PC-0899.", text)
    End Sub

    <Fact>
    Public Sub PackagesOfMemberAndPackage()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        ' Both packages belong to member 990 at product level 1.
        Dim packages As DataSet = DataSetOf("packagedetail", {"PackageID", "ProductLevelID", "MemberID", "PackageNumber"}, {901, 1, 990, "P-901"}, {902, 1, 990, "P-902"})
        Assert.True(client.ImportDataCRMToHQ(packages, text))
        Dim histories() As Packagehistory = {
            New Packagehistory() With {.PackageHistoryID = 9101, .PackageID = 901, .ProductLevelID = 1, .PackageSessionAmount = 1D},
            New Packagehistory() With {.PackageHistoryID = 9102, .PackageID = 901, .ProductLevelID = 1, .PackageSessionAmount = 2D}}
        ' Both histories are new, so both count as added.
        Assert.True(client.Member_UpdatePackage(histories, text))
        Assert.Equal("2 package histories added, 0 updated.", text)
        Dim ds As DataSet = Nothing
        Assert.True(client.PromotionPackage_GetPromotionPackageFromMemberID(990, Date.Today, ds, text))
        Assert.Equal(2, ds.Tables("packagedetail").Rows.Count)
        ' By package ID and level, the result holds the one packagedetail row and both
        ' Packagehistory rows of package 901; level 2 finds nothing.
        Assert.True(client.PromotionPackage_GetPromotionPackageFromPackageID(901, 1, ds, text))
        Assert.Equal("P-901", ds.Tables("packagedetail").Rows.Cast(Of DataRow)().Single()("PackageNumber"))
        Assert.Equal(2, ds.Tables("Packagehistory").Rows.Count)
        Assert.False(client.PromotionPackage_GetPromotionPackageFromPackageID(901, 2, ds, text))
        ' An empty array is refused with its own message.
        Assert.False(client.Member_UpdatePackage(New Packagehistory() {}, text))
        Assert.Equal("No package history was given.", text)
    End Sub

    <Fact>
    Public Sub SoftwareVersionsUpdatedAndRead()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        ' The second call repeats computer 11 at product level 1, so it updates the row the first
        ' call added.
        Assert.True(client.UpdateSoftwareVersion(11, 1, "127.0.0.1", "6.1", "2026-11-01", "2026-11-02", "6.1", "", "", "6.0", "", "", text))
        Assert.Equal("Software version of computer 11 at product level 1 added.", text)
        Assert.True(client.UpdateSoftwareVersion(11, 1, "127.0.0.1", "6.2", "2026-12-01", "2026-12-02", "6.2", "", "", "6.0", "", "", text))
        Assert.Equal("Software version of computer 11 at product level 1 updated.", text)
        ' Versions per program type come in through the general import, and GetSoftwareVersion
        ' reads them by ProgramTypeID.
        Dim versions As DataSet = DataSetOf("Softwareversion_Data", {"ProgramTypeID", "FileVersion", "UpdateServerPath"}, {3, "6.2.1", "/updates/front"}, {4, "6.0.9", "/updates/office"})
        Assert.True(client.ImportDataCRMToHQ(versions, text))
        Dim version As Softwareversion_Data = Nothing
        Assert.True(client.GetSoftwareVersion(3, version, text))
        Assert.Equal("6.2.1", version.FileVersion)
        Assert.Equal("/updates/front", version.UpdateServerPath)
        Assert.False(client.GetSoftwareVersion(99, version, text))
        Assert.Equal("No software version for program type 99.", text)
    End Sub

    <Fact>
    Public Sub NewsOfASectionNewestFirstAndLimited()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        Dim sections() As News_SectionData = {New News_SectionData() With {.SectionID = 71, .SectionTitle = "Promotions"}, New News_SectionData() With {.SectionID = 72, .SectionTitle = "Notices"}}
        ' Sections must be stored first; asking for section 79, which never was stored, fails with
        ' a message.
        Assert.True(client.ContentSection(sections, text))
        Assert.Equal("2 sections added, 0 sections updated.", text)
        ' Category 1 of section 71 has four items, one of them unpublished, so ContentTotal is 3.
        ' The limit 2 given to ContentLastUpdate keeps the two newest by Modified, newest first,
        ' and drops 'old'. Category 2 holds one item.
        Dim news As DataSet = DataSetOf("News_ContentData", {"ContentID", "SectionID", "CategoryID", "Title", "Published", "Modified"},
            {7101, 71, 1, "old", 1, #11/1/2026#}, {7102, 71, 1, "newest", 1, #12/10/2026#}, {7103, 71, 1, "middle", 1, #12/1/2026#},
            {7104, 71, 1, "draft", 0, #12/14/2026#}, {7105, 71, 2, "other", 1, #12/5/2026#})
        ' A DataTable can belong to only one DataSet, so the table is copied before it is added to
        ' news.
        news.Tables.Add(DataSetOf("News_CategoryData", {"CategoryID", "CategoryTitle"}, {1, "Sales"}).Tables(0).Copy())
        Assert.True(client.ImportDataCRMToHQ(news, text))
        Dim categories() As News_CategoryData = Nothing
        Assert.True(client.ContentLastUpdate(1, 71, 2, categories, text))
        Dim sales As News_CategoryData = categories.Single(Function(c) c.CategoryID = 1)
        Assert.Equal("Sales", sales.CategoryTitle)
        Assert.Equal(3, sales.ContentTotal)
        Assert.Equal({"newest", "middle"}, sales.ContentDetail.Select(Function(c) c.Title))
        Assert.Equal(1, categories.Single(Function(c) c.CategoryID = 2).ContentTotal)
        Assert.False(client.ContentLastUpdate(1, 79, 2, categories, text))
        Assert.Equal("Section 79 is not stored.", text)
    End Sub

    <Fact>
    Public Sub DataSyncImportsAndExportsOneRegion()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        Dim daily As DataSet = DataSetOf("SyncSaleDay", {"RegionID", "ShopID", "Total"}, {1, 10, 100D}, {2, 20, 200D})
        ' No result text is wanted here; the caller's DataSet keeps both rows after the call.
        Assert.True(client.AutoUpdateDataSetToHQ(daily, Nothing))
        Assert.Equal(2, daily.Tables(0).Rows.Count)
        ' This adds a second sale row for region 1, shop 11.
        Assert.True(client.ImportSummarySaleByDateToHQ(DataSetOf("SyncSaleDay", {"RegionID", "ShopID", "Total"}, {1, 11, 110D}), text))
        Assert.Equal("Imported 1 rows in 1 tables.", text)
        Assert.True(client.ImportEVoucherSyncLogDataSetToHQ(DataSetOf("SyncVoucherLog", {"VoucherNo", "Used"}, {"EV-1", 1}, {"EV-2", 0}), text))
        Dim json As String = Nothing
        ' The JSON result maps each imported table to its row count.
        Assert.True(client.ImportSaleTransactionCRM(json, text, DataSetOf("SyncSaleTransaction", {"RegionID", "TransactionID"}, {2, 1}, {2, 2}), ""))
        Assert.Equal("{""SyncSaleTransaction"":2}", json)
        Dim exported() As DataSet = Nothing
        ' For region 1, only region 1's SyncSaleDay rows come back (shops 10 and 11, in import
        ' order). Sale transactions are not exported at all, and the voucher log, which has no
        ' RegionID, comes back whole.
        Assert.True(client.ExportDataSetToBranch(exported, 1, text))
        Dim sales As DataTable = exported.Select(Function(ds) ds.Tables.Cast(Of DataTable)().FirstOrDefault(Function(t) t.TableName = "SyncSaleDay")).Single(Function(t) t IsNot Nothing)
        Assert.Equal({10, 11}, sales.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("ShopID"))))
        Assert.DoesNotContain(exported, Function(ds) ds.Tables.Contains("SyncSaleTransaction"))
        Assert.Equal(2, exported.Single(Function(ds) ds.Tables.Contains("SyncVoucherLog")).Tables(0).Rows.Count)
        ' An empty DataSet is refused with a message.
        Assert.False(client.ImportSummarySaleByDateToHQ(New DataSet(), text))
        Assert.Equal("The DataSet is empty or missing.", text)
    End Sub

    <Fact>
    Public Sub VoucherPayment()
        Dim client As Service = hq.Client()
        Dim text As String = Nothing
        Dim vouchers As DataSet = DataSetOf("PaymentVoucher", {"VoucherNo", "Amount"}, {"V-1", 50D}, {"V-2", 75.5D})
        Assert.True(client.Payment_Paybyvoucher(vouchers, text))
        Assert.Equal("Imported 2 rows in 1 tables.", text)
        ' The caller's rows and values are left as sent.
        Assert.Equal(75.5D, vouchers.Tables("PaymentVoucher").Rows(1)("Amount"))
        Dim empty As New DataSet()
        Assert.False(client.Payment_Paybyvoucher(empty, text))
        Assert.Equal("The DataSet is empty or missing.", text)
    End Sub

    <Fact>
    Public Sub ErrorLogLinesAppended()
        Dim client As Service = hq.Client()
        ' A fresh GUID in the name keeps each run from appending to an older file.
        Dim name As String = "branch-" & Guid.NewGuid().ToString("N") & ".log"
        Assert.True(client.WriteErrorLogFile("POS1", "first error", name))
        Assert.True(client.WriteErrorLogFile("POS2", "second error", name))
        Dim lines() As String = File.ReadAllLines(Path.Combine(hq.SiteRoot, "App_Data", name))
        ' The file is deleted before the assertions, so it is gone even when they fail.
        File.Delete(Path.Combine(hq.SiteRoot, "App_Data", name))
        Assert.Equal(2, lines.Length)
        ' Only the end of each line is checked: a tab, the source, a tab and the message, with the
        ' calls appended in order.
        Assert.EndsWith(vbTab & "POS1" & vbTab & "first error", lines(0))
        Assert.EndsWith(vbTab & "POS2" & vbTab & "second error", lines(1))
        ' A file name holding a folder part is refused.
        Assert.False(client.WriteErrorLogFile("POS1", "error", "logs/" & name))
    End Sub
End Class
