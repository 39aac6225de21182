Imports System.Data.SQLite

''' <summary>
''' Соединение с базой и чтение таблиц
''' </summary>

Public Module Connection

    Private _File As String
    Private _Connection As SQLiteConnection

    ''' <summary>
    ''' Transaction started by BeginTransaction.
    ''' </summary>
    Public Transaction As SQLiteTransaction

    ''' <summary>
    ''' Connection to the file of My.Settings.DataBaseFile (a relative name lies beside the program).
    ''' When the setting changes, the old connection is closed and a new one is made.
    ''' </summary>
    Public ReadOnly Property DB_Connection As SQLiteConnection
        Get
            Dim f As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, My.Settings.DataBaseFile)
            If f <> _File Then
                If _Connection IsNot Nothing Then _Connection.Dispose()
                _File = f
                _Connection = New SQLiteConnection("Data Source=" & f)
            End If
            Return _Connection
        End Get
    End Property

    ''' <summary>
    ''' Открывает соединение, если оно закрыто
    ''' </summary>
    Public Sub OpenConnection()
        If DB_Connection.State <> ConnectionState.Open Then DB_Connection.Open()
    End Sub

    ''' <summary>
    ''' Выполняет команду на открытом соединении
    ''' </summary>
    Public Sub ExecuteCommand(ByVal sql As String)
        Using cmd As New SQLiteCommand(sql, DB_Connection)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Загружает строку с этим ID (для -1 только столбцы)
    ''' </summary>
    Public Sub LoadData(ByVal tbl As DataTable, ByVal dta As SQLiteDataAdapter, ByVal ID As Integer)
        ' The select stays on the adapter, so SaveData's command builder can make its commands.
        dta.SelectCommand = New SQLiteCommand("Select * From " & tbl.TableName & " Where ID=@ID", DB_Connection)
        dta.SelectCommand.Parameters.AddWithValue("@ID", ID)
        dta.Fill(tbl)
    End Sub

    ''' <summary>
    ''' Загружает строки по условию
    ''' </summary>
    Public Function LoadData(ByVal tbl As DataTable, ByVal filter As String) As DataTable
        Using da As New SQLiteDataAdapter("Select * From " & tbl.TableName & " Where " & filter, DB_Connection)
            da.Fill(tbl)
        End Using
        Return tbl
    End Function

    ''' <summary>
    ''' Returns the first row whose Key is Key, or Nothing. The caller's table is only used for its name.
    ''' </summary>
    Public Function ReturnRowByKey(ByVal tbl As DataTable, ByVal Key As String) As DataRow
        Dim tb As New DataTable With {.TableName = tbl.TableName}
        Using da As New SQLiteDataAdapter("Select * From " & tbl.TableName & " Where [Key]=@Key", DB_Connection)
            da.SelectCommand.Parameters.AddWithValue("@Key", Key)
            da.Fill(tb)
        End Using
        If tb.Rows.Count = 0 Then Return Nothing
        Return tb.Rows(0)
    End Function

End Module
