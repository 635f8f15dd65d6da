' Stand-in for the HQ web service: the one in-memory DataSet that the stand-in keeps for the life
' of the process, and the helpers that move rows between it and the library's data classes.

Public Module Store

    ''' <summary>Every table the stand-in holds.</summary>
    Public ReadOnly Data As New DataSet("HQ")

    ''' <summary>The data classes whose tables are keyed, each with its ID column.</summary>
    Private ReadOnly KeyedClasses As New Dictionary(Of String, KeyValuePair(Of Type, String)) From {
        {"Member_Data", New KeyValuePair(Of Type, String)(GetType(Member_Data), "MemberID")},
        {"PrepaidInfo_Data", New KeyValuePair(Of Type, String)(GetType(PrepaidInfo_Data), "CardID")},
        {"SummaryPoint_Data", New KeyValuePair(Of Type, String)(GetType(SummaryPoint_Data), "MemberID")},
        {"Softwareversion_Data", New KeyValuePair(Of Type, String)(GetType(Softwareversion_Data), "ProgramTypeID")},
        {"News_SectionData", New KeyValuePair(Of Type, String)(GetType(News_SectionData), "SectionID")},
        {"News_CategoryData", New KeyValuePair(Of Type, String)(GetType(News_CategoryData), "CategoryID")},
        {"News_ContentData", New KeyValuePair(Of Type, String)(GetType(News_ContentData), "ContentID")},
        {"packagedetail", New KeyValuePair(Of Type, String)(GetType(packagedetail), "PackageID")},
        {"Packagehistory", New KeyValuePair(Of Type, String)(GetType(Packagehistory), "PackageHistoryID")}}

    ''' <summary>
    ''' Merges the rows of a table into the stored table of the same name. In a data class's
    ''' table a row whose key is already stored replaces it; any other table appends its rows.
    ''' </summary>
    Public Sub Merge(ByVal table As DataTable, ByRef added As Integer, ByRef updated As Integer)
        SyncLock Data
            Dim stored As DataTable = StoredTable(table.TableName)
            For Each column As DataColumn In table.Columns
                If Not stored.Columns.Contains(column.ColumnName) Then stored.Columns.Add(column.ColumnName, column.DataType)
            Next
            Dim key As String = Nothing
            If KeyedClasses.ContainsKey(stored.TableName) AndAlso table.Columns.Contains(KeyedClasses(stored.TableName).Value) Then key = KeyedClasses(stored.TableName).Value
            For Each row As DataRow In table.Rows
                If row.RowState = DataRowState.Deleted Then Continue For
                Dim target As DataRow = Nothing
                If key IsNot Nothing Then target = stored.Rows.Cast(Of DataRow)().FirstOrDefault(Function(r) Same(r(key), row(key)))
                If target Is Nothing Then
                    target = stored.NewRow()
                    added += 1
                Else
                    updated += 1
                End If
                For Each column As DataColumn In table.Columns
                    target(column.ColumnName) = row(column)
                Next
                If target.RowState = DataRowState.Detached Then stored.Rows.Add(target)
            Next
        End SyncLock
    End Sub

    ''' <summary>Merges every table of a DataSet; returns the number of rows it held.</summary>
    Public Function MergeAll(ByVal ds As DataSet) As Integer
        Dim added, updated As Integer
        For Each table As DataTable In ds.Tables
            Merge(table, added, updated)
        Next
        Return added + updated
    End Function

    ''' <summary>Stores data objects in the table named after their class.</summary>
    Public Sub StoreObjects(Of T)(ByVal items As IEnumerable(Of T), ByRef added As Integer, ByRef updated As Integer)
        Dim table As DataTable = ClassTable(GetType(T))
        For Each item As T In items
            Dim row As DataRow = table.NewRow()
            For Each column As DataColumn In table.Columns
                row(column) = If(GetType(T).GetProperty(column.ColumnName).GetValue(item), DBNull.Value)
            Next
            table.Rows.Add(row)
        Next
        Merge(table, added, updated)
    End Sub

    ''' <summary>The stored rows of a table that pass a test; none when the table is not stored.</summary>
    Public Function Rows(ByVal tableName As String, ByVal test As Func(Of DataRow, Boolean)) As DataRow()
        SyncLock Data
            If Not Data.Tables.Contains(tableName) Then Return New DataRow() {}
            Return Data.Tables(tableName).Rows.Cast(Of DataRow)().Where(test).ToArray()
        End SyncLock
    End Function

    ''' <summary>True when a row's column holds the value given, compared as text.</summary>
    Public Function Has(ByVal row As DataRow, ByVal column As String, ByVal value As Object) As Boolean
        Return row.Table.Columns.Contains(column) AndAlso Same(row(column), value)
    End Function

    ''' <summary>A new DataSet holding copies of the rows given, a table for each stored table.</summary>
    Public Function ToDataSet(ByVal ParamArray rowSets()() As DataRow) As DataSet
        Dim ds As New DataSet()
        SyncLock Data
            For Each rowSet As DataRow() In rowSets
                If rowSet.Length = 0 Then Continue For
                Dim table As DataTable = rowSet(0).Table.Clone()
                For Each row As DataRow In rowSet
                    table.ImportRow(row)
                Next
                ds.Tables.Add(table)
            Next
        End SyncLock
        Return ds
    End Function

    ''' <summary>Fills a data object from a row, matching column names to property names.</summary>
    Public Function Fill(Of T As New)(ByVal row As DataRow) As T
        Dim item As New T()
        For Each prop As PropertyInfo In GetType(T).GetProperties()
            If prop.PropertyType.IsArray OrElse Not row.Table.Columns.Contains(prop.Name) OrElse IsDBNull(row(prop.Name)) Then Continue For
            prop.SetValue(item, Convert.ChangeType(row(prop.Name), prop.PropertyType, CultureInfo.InvariantCulture))
        Next
        Return item
    End Function

    ''' <summary>The number of rows in a DataSet; 0 for Nothing.</summary>
    Public Function RowCount(ByVal ds As DataSet) As Integer
        If ds Is Nothing Then Return 0
        Return ds.Tables.Cast(Of DataTable)().Sum(Function(t) t.Rows.Count)
    End Function

    Private Function StoredTable(ByVal name As String) As DataTable
        If Data.Tables.Contains(name) Then Return Data.Tables(name)
        Dim table As DataTable = If(KeyedClasses.ContainsKey(name), ClassTable(KeyedClasses(name).Key), New DataTable(name))
        Data.Tables.Add(table)
        Return table
    End Function

    ''' <summary>An empty table named after a data class, a column for each of its plain properties.</summary>
    Private Function ClassTable(ByVal dataClass As Type) As DataTable
        Dim table As New DataTable(dataClass.Name)
        For Each prop As PropertyInfo In dataClass.GetProperties()
            If Not prop.PropertyType.IsArray Then table.Columns.Add(prop.Name, prop.PropertyType)
        Next
        Return table
    End Function

    Private Function Same(ByVal a As Object, ByVal b As Object) As Boolean
        Return Convert.ToString(a, CultureInfo.InvariantCulture) = Convert.ToString(b, CultureInfo.InvariantCulture)
    End Function
End Module
