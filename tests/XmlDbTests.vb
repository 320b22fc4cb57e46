Imports System.IO
Imports System.Reflection
Imports System.Text
Imports MOManager.XMLDatabase

''' <summary>
''' Each test gets a new instance, so the constructor gives every test its own empty folder and
''' Dispose removes that folder with everything written in it.
''' </summary>
Public Class XmlDbTests
    Implements IDisposable

    ''' <summary>
    ''' A new GUID per instance keeps the folders of tests running in parallel apart; format "N"
    ''' gives 32 hex digits with no hyphens.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "MOManagerTests", Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The delete is recursive because the tests leave XML files behind, and a plain delete
        ' throws on a folder that is not empty.
        Directory.Delete(Dir, True)
    End Sub

    ''' <summary>Writes Items.xml: (Id Int32, Name String, Flag Boolean) rows 1 a False, 2 b True, 3 b False.</summary>
    Private Function Items() As XmlDb
        Dim table As New DataTable("Items")
        table.Columns.Add("Id", GetType(Integer))
        table.Columns.Add("Name", GetType(String))
        table.Columns.Add("Flag", GetType(Boolean))
        table.Rows.Add(1, "a", False)
        table.Rows.Add(2, "b", True)
        table.Rows.Add(3, "b", False)
        ' Items.xml in UTF-8 is the file the other helpers and tests read back; each call rewrites
        ' it with the same three rows.
        Dim db As New XmlDb(Dir, "Items.xml", Encoding.UTF8)
        Assert.True(db.SaveAll(table))
        Return db
    End Function

    Private Function Names(db As XmlDb) As String()
        Dim table As New DataTable
        Assert.True(db.SelectAll(table))
        ' Id, Name and Flag are joined as text for each row, so row 2 becomes "2bTrue" and a whole
        ' file compares as one string array in row order.
        Return table.Rows.Cast(Of DataRow).Select(Function(r) $"{r("Id")}{r("Name")}{r("Flag")}").ToArray
    End Function

    <Fact>
    Public Sub SaveAllAndSelectAllRoundTripAndNameAnUnnamedTable()
        Dim db As XmlDb = Items()
        Assert.Equal({"1aFalse", "2bTrue", "3bFalse"}, Names(db))
        Dim unnamed As New DataTable
        unnamed.Columns.Add("X", GetType(String))
        ' Writing to Other.xml leaves Items.xml alone; the assertion after it shows SaveAll names
        ' the passed table MyData when it has no name.
        Assert.True(db.SaveAll(unnamed, "", "Other.xml"))
        Assert.Equal("MyData", unnamed.TableName)
        Assert.False(db.Exception.Status)
    End Sub

    <Fact>
    Public Sub SaveAllThatCannotSerializeLeavesTheFileAsItWas()
        Dim db As XmlDb = Items()
        Dim bad As New DataTable("Items")
        ' A column typed as Exception holds a value that cannot be written as XML, so SaveAll
        ' fails, and the next check shows the three rows saved earlier are still there.
        bad.Columns.Add("Id", GetType(Exception))
        bad.Rows.Add(New Exception("x"))
        Assert.False(db.SaveAll(bad))
        Assert.Equal({"1aFalse", "2bTrue", "3bFalse"}, Names(db))
    End Sub

    <Fact>
    Public Sub SelectRowsFiltersWithTheOptionAppended()
        Dim table As New DataTable
        ' The option is appended to the filter, giving Name = 'b' AND Flag = False, which only row
        ' 3 meets; without it, rows 2 and 3 both match.
        Assert.True(Items().SelectRows(table, "Name = 'b'", "AND Flag = False"))
        Assert.Equal({3}, table.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("Id"))))
        ' The same table is reused, and a count of 2 rather than 3 shows the row from the first
        ' call was not kept.
        Assert.True(Items().SelectRows(table, "Name = 'b'"))
        Assert.Equal(2, table.Rows.Count)
    End Sub

    <Fact>
    Public Sub SelectValueFindsOneValueNothingOrReportsSeveral()
        Dim db As XmlDb = Items()
        Dim value As String = "unchanged"
        Assert.True(db.SelectValue(value, "Name", "Id = 2"))
        Assert.Equal("b", value)
        ' No row has Id 9, yet the call succeeds and sets value to Nothing instead of leaving it
        ' unchanged.
        Assert.True(db.SelectValue(value, "Name", "Id = 9"))
        Assert.Null(value)
        Assert.False(db.Exception.Status)

        value = "unchanged"
        ' Rows 2 and 3 both have Name b, so no single Id exists; the call returns False, leaves
        ' value as it was and records the message.
        Assert.False(db.SelectValue(value, "Id", "Name = 'b'"))
        Assert.Equal("unchanged", value)
        Assert.True(db.Exception.Status)
        Assert.Equal("該当する行が複数存在するため値を特定できません", db.Exception.Message)
    End Sub

    <Fact>
    Public Sub UpdateRowMatchesKeysByTypeAndValueAndChangesEveryMatch()
        Dim db As XmlDb = Items()
        ' The key column Name picks rows and the other entries are the new values, so both rows
        ' named b get Flag True.
        Assert.True(db.UpdateRow(New Dictionary(Of String, Object) From {{"Name", "b"}, {"Flag", True}}, {"Name"}))
        Assert.Equal({"1aFalse", "2bTrue", "3bTrue"}, Names(db))

        ' "1" is a String, the column holds Int32: nothing matches, and the file is still written.
        Dim written As Date = File.GetLastWriteTimeUtc(Path.Combine(Dir, "Items.xml"))
        ' The pause lets the write time move past the stored one, so the later comparison can
        ' detect a rewrite even when no row changed.
        Threading.Thread.Sleep(20)
        Assert.True(db.UpdateRow(New Dictionary(Of String, Object) From {{"Id", "1"}, {"Name", "z"}}, {"Id"}))
        Assert.Equal({"1aFalse", "2bTrue", "3bTrue"}, Names(db))
        Assert.True(File.GetLastWriteTimeUtc(Path.Combine(Dir, "Items.xml")) > written)

        ' A key that Columns lacks fails before anything is written.
        Assert.False(db.UpdateRow(New Dictionary(Of String, Object) From {{"Name", "z"}}, {"Id"}))
        Assert.True(db.Exception.Status)
        Assert.Equal({"1aFalse", "2bTrue", "3bTrue"}, Names(db))
    End Sub

    <Fact>
    Public Sub InsertRowsAddsByColumnPosition()
        ' These column names differ from Id, Name and Flag; only their order matches, and
        ' InsertRows goes by that order.
        Dim source As New DataTable
        source.Columns.Add("First", GetType(Integer))
        source.Columns.Add("Second", GetType(String))
        source.Columns.Add("Third", GetType(Boolean))
        source.Rows.Add(4, "d", True)
        Dim db As XmlDb = Items()
        Assert.True(db.InsertRows(source.Select()))
        ' Nothing counts as no rows and still returns True; the expected list has only the one
        ' added row.
        Assert.True(db.InsertRows(Nothing))
        Assert.Equal({"1aFalse", "2bTrue", "3bFalse", "4dTrue"}, Names(db))
    End Sub

    <Fact>
    Public Sub ParametersFallBackFromArgumentToPropertyToDefault()
        Items()
        ' Missing.xml is never created, so any read that uses this property fails.
        Dim db As New XmlDb(Dir, "Missing.xml")
        Dim table As New DataTable
        ' The argument wins over the property.
        Assert.True(db.SelectAll(table, "", "Items.xml", Encoding.UTF8))
        Assert.Equal(3, table.Rows.Count)
        ' The property is used when the argument is empty, here a missing file.
        Assert.False(db.SelectAll(table))
        Assert.Contains("Missing.xml", db.Exception.Message)
        ' With neither, the file is <assembly name>.xml in the program's folder.
        Dim fallback As New XmlDb
        Assert.False(fallback.SelectAll(table))
        ' The entry assembly can be Nothing under a test runner, so the expected name then comes
        ' from the assembly that holds XmlDb.
        Dim program As Assembly = If(Assembly.GetEntryAssembly, GetType(XmlDb).Assembly)
        Assert.Contains(program.GetName.Name & ".xml", fallback.Exception.Message)
        ' An encoding given to the constructor is the one written.
        Dim sjis As Encoding = Encoding.GetEncoding("shift_jis")
        Assert.True(New XmlDb(Dir, "Sjis.xml", sjis).SaveAll(table))
        ' Reading the file back with shift_jis and finding that name in its XML declaration shows
        ' the constructor's encoding was used to write it.
        Assert.Contains("encoding=""shift_jis""", File.ReadAllText(Path.Combine(Dir, "Sjis.xml"), sjis))
    End Sub

    <Fact>
    Public Sub AFailureStaysReportedUntilANewInstance()
        Dim db As XmlDb = Items()
        Dim value As String = Nothing
        ' A call given Nothing as its last argument fails and sets the status.
        Assert.False(db.SelectValue(value, "Name", "Id = 1", "", Nothing))
        Assert.True(db.Exception.Status)
        ' A later call that succeeds does not reset Status; only a new XmlDb starts with it False.
        Assert.True(db.SelectValue(value, "Name", "Id = 1"))
        Assert.True(db.Exception.Status)
        Assert.False(New XmlDb(Dir, "Items.xml").Exception.Status)
    End Sub
End Class
