Imports System.Data.SQLite
Imports FENTEDOR.DataBase

Namespace DataBase

''' <summary>Each test gets its own database file through the part's setting.</summary>
Public Class DataBaseTests
    Implements IDisposable

    ''' <summary>
    ''' GetTempFileName creates an empty file with a new name. xUnit builds a new instance of this
    ''' class for each Fact, so every test starts on its own empty database and no test sees
    ''' another's tables or rows.
    ''' </summary>
    Private ReadOnly path As String = IO.Path.GetTempFileName()

    Public Sub New()
        ' Set before any DataBase call, so the connection the module opens is made on this test's
        ' file rather than on the program's own database.
        FENTEDOR.DataBase.My.MySettings.Default.DataBaseFile = path
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The module's connection is closed first, because the delete may fail while an open
        ' connection still holds the file.
        DB_Connection.Close()
        IO.File.Delete(path)
    End Sub

    ''' <summary>
    ''' An empty table whose TableName names the options table. The calls that take a DataTable are
    ''' given it by name and fill it from that table.
    ''' </summary>
    Private Shared Function Options() As DataTable
        Return New DataTable With {.TableName = "tblOptions"}
    End Function

    <Fact> Public Sub CheckOptionsTable_CreatesTableOnce()
        Assert.False(IsTableExists("tblOptions"))
        CheckOptionsTable()
        Assert.True(IsTableExists("tblOptions"))
        ' The second call finds the table already there and must not throw or create it again.
        CheckOptionsTable()
    End Sub

    <Fact> Public Sub SaveOptions_GetOptions_RoundTripOverwriteQuoteAbsent()
        CheckOptionsTable()
        SaveOptions("a", "1")
        Assert.Equal("1", GetOptions("a"))
        SaveOptions("a", "2")
        Assert.Equal("2", GetOptions("a"))
        ' Counting the rows that match the key shows that the second save changed the existing row
        ' instead of adding another one.
        Assert.Equal(1, LoadData(Options(), "Key='a'").Rows.Count)
        ' A key that holds a single quote checks that keys are not pasted into the SQL unquoted.
        SaveOptions("it's", "q")
        Assert.Equal("q", GetOptions("it's"))
        Assert.Null(GetOptions("none"))
    End Sub

    <Fact> Public Sub SaveByKey_OtherTableOfSameShape()
        OpenConnection()
        ' Renaming the table in the options table's create script gives a second table with the
        ' same columns.
        ExecuteCommand(tblOptions_Scr.Replace("tblOptions", "tblOther"))
        SaveByKey("tblOther", "k", "v")
        SaveByKey("tblOther", "k", "w")
        Assert.Equal("w", ReturnRowByKey(New DataTable With {.TableName = "tblOther"}, "k")("Value"))
    End Sub

    <Fact> Public Sub IsTableExists_ByNameAndByTable()
        CheckOptionsTable()
        Assert.True(IsTableExists("tblOptions"))
        Assert.True(IsTableExists(Options()))
        Assert.False(IsTableExists("tblNone"))
        Assert.False(IsTableExists(New DataTable With {.TableName = "tblNone"}))
    End Sub

    <Fact> Public Sub BeginEndTransaction_Commits_IsDbLockedWhileOpen()
        ' The shared Transaction is reset, so a transaction left open by another test cannot make
        ' IsDbLocked report true here.
        Transaction = Nothing
        Assert.False(IsDbLocked())
        CheckOptionsTable()
        ' Two rounds show that a new transaction can begin after the previous one has ended.
        For i = 1 To 2
            Assert.True(BeginTransaction())
            Assert.True(IsDbLocked())
            SaveOptions("t", CStr(i))
            Assert.True(EndTransaction())
            Assert.False(IsDbLocked())
        Next
        ' A separate connection reads the file itself. Seeing "2" there proves that both commits
        ' reached the file and not only the module's connection.
        Using c As New SQLiteConnection("Data Source=" & path), cmd As New SQLiteCommand("Select Value From tblOptions Where Key=@k", c)
            c.Open()
            cmd.Parameters.AddWithValue("@k", "t")
            Assert.Equal("2", cmd.ExecuteScalar())
        End Using
    End Sub

    <Fact> Public Sub BeginTransaction_UnopenableFile_ReturnsFalse()
        ' The directory does not exist, so the file cannot be opened, and BeginTransaction must
        ' report that with False rather than throw.
        FENTEDOR.DataBase.My.MySettings.Default.DataBaseFile = "/nonexistent/dir/x.db"
        Assert.False(BeginTransaction())
    End Sub

    <Fact> Public Sub SaveData_WritesEditedTable()
        CheckOptionsTable()
        SaveOptions("a", "1")
        Dim t = Options(), da As New SQLiteDataAdapter
        ' Fills t with only the row that has the ID of key "a" and binds the adapter to it, so
        ' that SaveData can write t's changes back.
        LoadData(t, da, CInt(ReturnRowByKey(t, "a")("ID")))
        t.Rows(0)("Value") = "9"
        ' Values are given in column order: ID, Key, Value. SaveData must insert this row and also
        ' update the edited one.
        t.Rows.Add(-1, "b", "2")
        SaveData(t, da)
        Assert.Equal("9", GetOptions("a"))
        Assert.Equal("2", GetOptions("b"))
    End Sub
End Class

''' <summary>
''' Public settable properties on a class with a parameterless constructor, which both the
''' XmlSerializer path and the DataContractSerializer path can round-trip.
''' </summary>
Public Class Sample
    Public Property Name As String
    Public Property Count As Integer
End Class

Public Class SerializationTests

    <Fact> Public Sub XmlSerializer_RoundTrip()
        Dim s = CType(DeserializeObject(SerializeObject(New Sample With {.Name = "x", .Count = 3}), New Sample), Sample)
        Assert.Equal("x", s.Name) : Assert.Equal(3, s.Count)
    End Sub

    <Fact> Public Sub DataContractSerializer_RoundTrip()
        ' .Result blocks until each task has finished, so the async pair is tested in sequence.
        Dim s = DeserializeObjectAsync(Of Sample)(SerializeObjectAsync(New Sample With {.Name = "y", .Count = 4}).Result).Result
        Assert.Equal("y", s.Name) : Assert.Equal(4, s.Count)
    End Sub
End Class

End Namespace
