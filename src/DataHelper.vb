' Helpers for a WinForms data app backed by per-database SQLite files. They copy DataGridView
' contents into arrays, fill blank cells, scan dates, strip empty DataTable rows and run queries
' against the database currently selected in the main form. GetLatestDate, RecalculateBudget and
' ExecuteSchemaCommand each rebuild the same connection string from the selector's text plus
' StringTable pieces and open their own connection, so the selector must hold an item before any
' of them is called. RecalculateBudget loads every row into BudgetRecord objects, recomputes
' running totals in memory and writes two columns back inside one transaction. The small filter
' classes hold one or two keys and expose match methods for searching ItemRecord and DetailRecord
' lists.
Imports System.Data.SQLite
Imports System.IO

Module DataHelper

    ''' <summary>
    ''' Module-wide list of ItemRecord shared by all callers; it stays Nothing until something
    ''' assigns it.
    ''' </summary>
    Public LookupItems As List(Of ItemRecord)
    ''' <summary>
    ''' 原料库根目录：每个货品专属库在 原料库文件夹 & 库名 & "\数据\" & 库名 & ".db"，导出在 库名 & "\导出"
    ''' </summary>
    Public 原料库文件夹 As String = "D:\原料库进销存\"
    ''' <summary>
    ''' 数据根目录：产品库与库存表都在 小料文件夹 & 账户名 & "\" & 账户名 & ".db"
    ''' </summary>
    Public 小料文件夹 As String = "小料\"
    ''' <summary>
    ''' Module-wide list of DetailRecord, also Nothing until assigned; its entries are the kind
    ''' FilterState and CodeTitleFilter match against.
    ''' </summary>
    Public SettingEntries As List(Of DetailRecord)


    ''' <summary>
    ''' 将dataview中的全部数据保存到二维数组中，并返回数组
    ''' </summary>
    ''' <param name="dv"></param>
    ''' <returns></returns>
    Public Function GridToArray(dv As DataGridView, is_islabel As Boolean) As Object(,)
        Dim cnt As Integer = dv.Rows.Count
        If is_islabel = True Then cnt = dv.Rows.Count + 1
        ' VB array bounds are upper indexes, so the first dimension holds cnt + 1 slots. With a
        ' header, row 0 takes HeaderText and data starts at index 1. Example: 3 grid rows, 2
        ' columns, header on gives headers in data(0,*) and cells in data(1..3,*).
        Dim data(cnt, dv.ColumnCount - 1) As Object
        ' base stays 0 without a header, so grid row i lands at array row i.
        Dim base As Integer
        '增加标题行
        If is_islabel = True Then
            base = 1
            For i As Integer = 0 To dv.ColumnCount - 1
                data(0, i) = dv.Columns(i).HeaderText
            Next
        End If
        '添加数据
        For i As Integer = 0 To dv.Rows.Count - 1
            For j As Integer = 0 To dv.ColumnCount - 1
                data(base + i, j) = dv.Rows(i).Cells(j).Value
            Next
        Next
        Return data
    End Function


    ''' <summary>
    ''' 判断某个文件是否存在
    ''' </summary>
    ''' <param name="path1">路径</param>
    ''' <param name="file1">文件名</param>
    ''' <returns></returns>
    Public Function FileExistsIn(path1 As String, file1 As String) As Boolean
        ' Path.Combine inserts a separator when path1 lacks one, and if file1 is rooted it
        ' replaces path1 entirely.
        Return File.Exists(Path.Combine(path1, file1))
    End Function


    ''' <summary>
    ''' 从当前选择的数据库中读取一个日期值，没有则返回 Date.MinValue
    ''' </summary>
    ''' <returns></returns>
    Public Function GetLatestDate() As Object
        ' Throws if the selector has no selected item, since ToString is called on SelectedItem.
        Dim db As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
        Dim basePath As String = StringTable.GetString(-2089878790) & db & StringTable.GetString(-2089878848)
        Dim databasePath As String = basePath & StringTable.GetString(-2089878930) & db & StringTable.GetString(-2089878975)
        ' The database path and connection string are assembled from the selector text placed
        ' between StringTable pieces. RecalculateBudget and ExecuteSchemaCommand build the
        ' identical string.
        Dim cnn As String = StringTable.GetString(-2089878453) & databasePath & StringTable.GetString(-2089878440)
        Using c1 As New SQLiteConnection(cnn)
            c1.Open()
            Using cmd As New SQLiteCommand(StringTable.GetString(-2089881649), c1)
                ' ExecuteScalar yields Nothing when the query returns no rows and DBNull when the
                ' first cell is NULL; both fall back to Date.MinValue. Otherwise CDate converts
                ' the value, throwing if it is not a date, and the Object return hands callers a
                ' boxed Date.
                Dim v1 As Object = cmd.ExecuteScalar
                If (v1 IsNot Nothing) AndAlso (Not IsDBNull(v1)) Then
                    Return CDate(v1)
                Else
                    Return Date.MinValue
                End If
            End Using
        End Using
    End Function


    ''' <summary>
    ''' 用指定值填充dataview控件中指定字段为空(DBNull)的单元格
    ''' </summary>
    ''' <param name="dv"></param>
    ''' <param name="label1">被修改的列名</param>
    ''' <param name="v1">填入的时间</param>
    Public Sub FillBlankDates(dv As DataGridView, label1 As String, v1 As DateTime)
        ' Non-new rows are gathered first so the grid's blank placeholder row is never written to.
        Dim rows As New List(Of DataGridViewRow)
        For Each v As DataGridViewRow In dv.Rows
            If v.IsNewRow = False Then rows.Add(v)
        Next
        For Each v As DataGridViewRow In rows
            ' Only DBNull counts as blank; a cell holding Nothing or an empty string is left as it
            ' is. label1 must name an existing column or Cells throws.
            If IsDBNull(v.Cells(label1).Value) = True Then v.Cells(label1).Value = v1
        Next
    End Sub

    ''' <summary>
    ''' 用指定值填充dataview控件中指定字段为空(DBNull)的单元格
    ''' </summary>
    ''' <param name="dv">dataview</param>
    ''' <param name="label1">被修改的列名</param>
    ''' <param name="v1">填入的文本</param>
    Public Sub FillBlankTexts(dv As DataGridView, label1 As String, v1 As String)
        ' Same pass as FillBlankDates but writes text, with the same DBNull-only rule for what
        ' counts as blank.
        Dim rows As New List(Of DataGridViewRow)
        For Each v As DataGridViewRow In dv.Rows
            If v.IsNewRow = False Then rows.Add(v)
        Next
        For Each v As DataGridViewRow In rows
            If IsDBNull(v.Cells(label1).Value) = True Then v.Cells(label1).Value = v1
        Next
    End Sub


    ''' <summary>
    ''' 判断dataview中是否存在日期早于指定时间的记录
    ''' </summary>
    ''' <param name="dv"></param>
    ''' <param name="v1"></param>
    ''' <returns></returns>
    Public Function HasDateBefore(dv As DataGridView, v1 As Date) As Boolean
        Dim found As Boolean = False
        For Each Row As DataGridViewRow In dv.Rows
            ' Rows are skipped when they are the new row or their date cell is DBNull or Nothing,
            ' so only filled cells reach CDate, which still throws on a value that is not a date.
            If (Row.IsNewRow = False) AndAlso (IsDBNull(Row.Cells(StringTable.GetString(-2089880894)).Value) = False) AndAlso (Row.Cells(StringTable.GetString(-2089880894)).Value IsNot Nothing) Then
                Dim d1 As Date = CDate(Row.Cells(StringTable.GetString(-2089880894)).Value)
                ' Strict comparison, so a date equal to v1 does not count. The loop exits on the
                ' first earlier date, and an empty grid yields False.
                If d1 < v1 Then
                    found = True
                    Exit For
                End If
            End If
        Next
        Return found
    End Function


    ''' <summary>
    ''' 读取数据表中的全部记录，按日期和编号顺序重新计算每条记录的数额与余额，并写回数据库。
    ''' </summary>
    ''' <remarks>如果出错则回滚所有数据</remarks>
    Friend Sub RecalculateBudget()
        Dim db As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
        Dim basePath As String = StringTable.GetString(-2089878790) & db & StringTable.GetString(-2089878848)
        Dim databasePath As String = basePath & StringTable.GetString(-2089878930) & db & StringTable.GetString(-2089878975)
        Dim cnn As String = StringTable.GetString(-2089878453) & databasePath & StringTable.GetString(-2089878440)
        Using c1 As New SQLiteConnection(cnn)
            c1.Open()
            ' The transaction wraps both the read and the write, so the update and commit either
            ' land together or are rolled back together.
            Using c2 As SQLiteTransaction = c1.BeginTransaction
                Try
                    Dim da As New SQLiteDataAdapter(StringTable.GetString(-2089901104), c1)
                    ' The command builder derives update commands from the select, and da.Update
                    ' needs these to write modified rows back.
                    Dim cb As New SQLiteCommandBuilder(da)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    Dim new_keys As New List(Of BudgetRecord)
                    '读取数据表中的全部记录
                    For Each v As DataRow In dt.Rows
                        Dim k3 As New BudgetRecord
                        ' Id is read without a null check, so the id column must never be NULL.
                        ' Every other column is optional and stays Nothing when NULL, then counts
                        ' as 0 later through GetValueOrDefault.
                        k3.Id = v.Field(Of Long)(StringTable.GetString(-2089881012))
                        If v.IsNull(StringTable.GetString(-2089885173)) = False Then k3.Name = v.Field(Of String)(StringTable.GetString(-2089885173))
                        If v.IsNull(StringTable.GetString(-2089880894)) = False Then k3.Date = v.Field(Of DateTime)(StringTable.GetString(-2089880894))
                        If v.IsNull(StringTable.GetString(-2089901564)) = False Then k3.Amount = v.Field(Of Double)(StringTable.GetString(-2089901564))
                        If v.IsNull(StringTable.GetString(-2089896082)) = False Then k3.Quantity = v.Field(Of Double)(StringTable.GetString(-2089896082))
                        If v.IsNull(StringTable.GetString(-2089901539)) = False Then k3.Rate = v.Field(Of Double)(StringTable.GetString(-2089901539))
                        If v.IsNull(StringTable.GetString(-2089891142)) = False Then k3.Tax = v.Field(Of Double)(StringTable.GetString(-2089891142))
                        If v.IsNull(StringTable.GetString(-2089892712)) = False Then k3.Discount = v.Field(Of Double)(StringTable.GetString(-2089892712))
                        If v.IsNull(StringTable.GetString(-2089897847)) = False Then k3.Fee = v.Field(Of Double)(StringTable.GetString(-2089897847))
                        If v.IsNull(StringTable.GetString(-2089894774)) = False Then k3.Cost = v.Field(Of Double)(StringTable.GetString(-2089894774))
                        If v.IsNull(StringTable.GetString(-2089897246)) = False Then k3.Labor = v.Field(Of Double)(StringTable.GetString(-2089897246))
                        If v.IsNull(StringTable.GetString(-2089880952)) = False Then k3.Material = v.Field(Of Double)(StringTable.GetString(-2089880952))
                        If v.IsNull(StringTable.GetString(-2089882999)) = False Then k3.Overhead = v.Field(Of Double)(StringTable.GetString(-2089882999))
                        If v.IsNull(StringTable.GetString(-2089883381)) = False Then k3.Transport = v.Field(Of Double)(StringTable.GetString(-2089883381))
                        If v.IsNull(StringTable.GetString(-2089881569)) = False Then k3.Insurance = v.Field(Of Double)(StringTable.GetString(-2089881569))
                        If v.IsNull(StringTable.GetString(-2089880057)) = False Then k3.Packaging = v.Field(Of Double)(StringTable.GetString(-2089880057))
                        If v.IsNull(StringTable.GetString(-2089880533)) = False Then k3.Storage = v.Field(Of Double)(StringTable.GetString(-2089880533))
                        If v.IsNull(StringTable.GetString(-2089881711)) = False Then k3.Handling = v.Field(Of Double)(StringTable.GetString(-2089881711))
                        If v.IsNull(StringTable.GetString(-2089885305)) = False Then k3.Balance = v.Field(Of Double)(StringTable.GetString(-2089885305))
                        new_keys.Add(k3)
                    Next
                    ' Records are ordered by date, then id, and nullable dates with no value sort
                    ' before any real date. This order decides which record counts as the first of
                    ' each name.
                    Dim sorted As List(Of BudgetRecord) = new_keys.OrderBy(Function(ByVal s As BudgetRecord) s.Date).ThenBy(Function(ByVal s As BudgetRecord) s.Id).ToList()

                    '按名称、日期和编号顺序重新计算每条记录的数额与余额
                    For Each v2 As BudgetRecord In sorted
                        ' i1 is the Amount of the first record of the same name in that order. Its
                        ' own pass leaves that Amount unchanged because i2 and i3 are 0 for it, so
                        ' later passes still see the opening value.
                        Dim i1 As Double = (From kk1 As BudgetRecord In sorted Where kk1.Name = v2.Name Select kk1.Amount).FirstOrDefault.GetValueOrDefault
                        ' i2 sums the five fields Quantity through Fee over records of the same
                        ' name that come strictly earlier by date, then id. i3 sums the nine
                        ' fields Cost through Handling over the same earlier records.
                        Dim i2 As Double = sorted.Where(Function(kk2 As BudgetRecord) kk2.Name = v2.Name AndAlso (kk2.Date < v2.Date OrElse (kk2.Date = v2.Date AndAlso kk2.Id < v2.Id))).Sum(Function(kk2 As BudgetRecord) kk2.Quantity.GetValueOrDefault + kk2.Rate.GetValueOrDefault + kk2.Tax.GetValueOrDefault + kk2.Discount.GetValueOrDefault + kk2.Fee.GetValueOrDefault)
                        Dim i3 As Double = sorted.Where(Function(kk3 As BudgetRecord) kk3.Name = v2.Name AndAlso (kk3.Date < v2.Date OrElse (kk3.Date = v2.Date AndAlso kk3.Id < v2.Id))).Sum(Function(kk3 As BudgetRecord) kk3.Cost.GetValueOrDefault + kk3.Labor.GetValueOrDefault + kk3.Material.GetValueOrDefault + kk3.Overhead.GetValueOrDefault + kk3.Transport.GetValueOrDefault + kk3.Insurance.GetValueOrDefault + kk3.Packaging.GetValueOrDefault + kk3.Storage.GetValueOrDefault + kk3.Handling.GetValueOrDefault)
                        ' Worked example for name A: a first record with Amount 100, Quantity 10
                        ' and Cost 3 gives Amount 100 and Balance 107. A later record with
                        ' Quantity 5 and Cost 2 gives Amount 100 + 10 - 3 = 107 and Balance 107 +
                        ' 5 - 2 = 110.
                        v2.Amount = i1 + i2 - i3
                        ' i4 and i5 apply the same two field groups to records sharing this
                        ' record's Id, so Balance is Amount plus the record's own additions minus
                        ' its own deductions. Each record rescans the whole list several times, so
                        ' work grows with the square of the row count.
                        Dim i4 As Double = sorted.Where(Function(kk4 As BudgetRecord) kk4.Id = v2.Id).Sum(Function(kk4 As BudgetRecord) kk4.Quantity.GetValueOrDefault + kk4.Rate.GetValueOrDefault + kk4.Tax.GetValueOrDefault + kk4.Discount.GetValueOrDefault + kk4.Fee.GetValueOrDefault)
                        Dim i5 As Double = sorted.Where(Function(kk5 As BudgetRecord) kk5.Id = v2.Id).Sum(Function(kk5 As BudgetRecord) kk5.Cost.GetValueOrDefault + kk5.Labor.GetValueOrDefault + kk5.Material.GetValueOrDefault + kk5.Overhead.GetValueOrDefault + kk5.Transport.GetValueOrDefault + kk5.Insurance.GetValueOrDefault + kk5.Packaging.GetValueOrDefault + kk5.Storage.GetValueOrDefault + kk5.Handling.GetValueOrDefault)
                        v2.Balance = v2.Amount + i4 - i5
                    Next

                    ' The key must be set before Rows.Find, which throws when the table has no
                    ' primary key. Setting it also throws if ids repeat.
                    dt.PrimaryKey = New DataColumn() {dt.Columns(StringTable.GetString(-2089881012))}

                    For Each v As BudgetRecord In sorted
                        Dim drv As DataRow = dt.Rows.Find(v.Id)
                        ' Only Amount and Balance are written back; all other columns keep their
                        ' loaded values.
                        drv(StringTable.GetString(-2089901564)) = v.Amount
                        drv(StringTable.GetString(-2089885305)) = v.Balance
                    Next

                    ' Update sends only rows whose values changed, using the builder's commands on
                    ' the same connection.
                    da.Update(dt)
                    c2.Commit()
                Catch ex As Exception
                    ' A failure while loading, computing or writing rolls everything back so the
                    ' database is left as before, and the exception then passes to the caller.
                    If c2 IsNot Nothing Then c2.Rollback()
                    Throw ex
                Finally
                    ' The Finally block closes the connection after either commit or rollback,
                    ' before the Using blocks dispose it.
                    c1.Close()
                End Try
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' 在事务中对当前选择的数据库执行一条命令
    ''' </summary>
    ''' <remarks>如果出错则回滚所有数据</remarks>
    Friend Sub ExecuteSchemaCommand()
        ' Builds the same connection as GetLatestDate and runs one fixed StringTable command under
        ' a transaction. A failure rolls back and is rethrown.
        Dim db As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
        Dim basePath As String = StringTable.GetString(-2089878790) & db & StringTable.GetString(-2089878848)
        Dim databasePath As String = basePath & StringTable.GetString(-2089878930) & db & StringTable.GetString(-2089878975)
        Dim cnn As String = StringTable.GetString(-2089878453) & databasePath & StringTable.GetString(-2089878440)
        Using c1 As New SQLiteConnection(cnn)
            c1.Open()
            Using c2 As SQLiteTransaction = c1.BeginTransaction
                Try
                    Dim cmd As New SQLiteCommand(StringTable.GetString(-2089901456), c1)
                    cmd.ExecuteNonQuery()
                    c2.Commit()
                Catch ex As Exception
                    If c2 IsNot Nothing Then c2.Rollback()
                    Throw ex
                Finally
                    c1.Close()
                End Try
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' 删除datatable中所有字段均为空数据(DBNull)或空字符串的行
    ''' </summary>
    ''' <param name="dt"></param>
    ''' <returns></returns>
    Public Function RemoveEmptyRows(dt As DataTable) As DataTable
        ' Rows to delete are collected first because removing from dt.Rows while enumerating it
        ' would break the For Each.
        Dim 删除集合 As New List(Of DataRow)
        For Each v As DataRow In dt.Rows
            ' Rows marked Deleted are skipped because reading their current values throws.
            If v.RowState <> DataRowState.Deleted Then
                Dim isEmpty As Boolean = True
                For Each c As DataColumn In dt.Columns
                    ' A row is kept as soon as one cell is neither DBNull nor empty text, and
                    ' whitespace counts as content. With no columns at all, every row is removed.
                    If (IsDBNull(v.Item(c)) = False) AndAlso (String.IsNullOrEmpty(v.Item(c).ToString) = False) Then
                        isEmpty = False
                        Exit For
                    End If
                Next
                If isEmpty = True Then 删除集合.Add(v)
            End If
        Next
        '删除datatable中无效的记录数据
        For Each v As DataRow In 删除集合
            ' Rows.Remove drops the row from the table outright instead of marking it Deleted, so
            ' a later adapter update issues no delete for it.
            dt.Rows.Remove(v)
        Next
        ' Returns the same table instance that was passed in, now modified.
        Return dt
    End Function


    ''' <summary>
    ''' Plain record that FilterState compares on czid and CodeTitleFilter compares on czkhid and
    ''' czkhmc.
    ''' </summary>
    Public NotInheritable Class DetailRecord
        Public Property czid As String
        Public Property czkhid As String
        Public Property czkhmc As String
        Public Property czkhdj As String
        Public Property czkhlxr As String
    End Class


    ''' <summary>
    ''' One database row as loaded by RecalculateBudget. Every value except Id is nullable, so NULL
    ''' columns stay distinct from 0 until GetValueOrDefault treats them as 0.
    ''' </summary>
    Public NotInheritable Class BudgetRecord
        Public Property Id As Long
        Public Property Name As String
        Public Property [Date] As Date?
        Public Property Amount As Double?
        Public Property Quantity As Double?
        Public Property Rate As Double?
        Public Property Tax As Double?
        Public Property Discount As Double?
        Public Property Fee As Double?
        Public Property Cost As Double?
        Public Property Labor As Double?
        Public Property Material As Double?
        Public Property Overhead As Double?
        Public Property Transport As Double?
        Public Property Insurance As Double?
        Public Property Packaging As Double?
        Public Property Storage As Double?
        Public Property Handling As Double?
        Public Property Balance As Double?
    End Class


    ''' <summary>
    ''' Record that LabelFilter matches on userid.
    ''' </summary>
    Public NotInheritable Class ItemRecord
        Public Property userid As String
        Public Property usernames As String
        Public Property employeenames As String
        Public Property phonenumbers As String
    End Class


    ''' <summary>
    ''' FillItemRow 的查找条件：按行的编号（Label）匹配 ItemRecord.userid。
    ''' </summary>
    Public NotInheritable Class LabelFilter
        Public Property Label As String

        ''' <summary>
        ''' Uses VB string equality, under which Nothing and an empty string compare equal. As an
        ''' instance method it can be passed with AddressOf as a predicate bound to this Label.
        ''' </summary>
        Public Function MatchesLabel(p As ItemRecord) As Boolean
            Return p.userid = Label
        End Function
    End Class


    ''' <summary>
    ''' FillItemRow 的查找条件：按行的目标值（Target）匹配 DetailRecord.czid。
    ''' </summary>
    Public NotInheritable Class FilterState
        Public Property Target As String

        ''' <summary>
        ''' Compares czid with Target under the same equality rule as MatchesLabel.
        ''' </summary>
        Public Function MatchesTarget(p As DetailRecord) As Boolean
            Return p.czid = Target
        End Function
    End Class


    ''' <summary>
    ''' FillDetailRow 的查找条件：编号（Code）匹配 DetailRecord.czkhid，名称（Title）匹配 DetailRecord.czkhmc。
    ''' </summary>
    Public NotInheritable Class CodeTitleFilter
        Public Property Code As String
        Public Property Title As String

        ''' <summary>
        ''' The two checks are separate methods, so a caller can match by code and by title
        ''' independently or combine them.
        ''' </summary>
        Public Function MatchesCode(p As DetailRecord) As Boolean
            Return p.czkhid = Code
        End Function

        Public Function MatchesTitle(p As DetailRecord) As Boolean
            Return p.czkhmc = Title
        End Function
    End Class

End Module
