' Saves and reads rows through SQLite data adapters and keeps one shared Transaction on the shared
' connection. SaveByKey and SaveOptions look up a row by key, then either add a new row or change
' the found row's Value column, and pass the table to SaveData. IsDbLocked reports whether
' BeginTransaction has set Transaction without a matching EndTransaction.
Imports System.Data.SQLite
Imports System.Runtime.CompilerServices

Public Module Transactions

    ''' <summary>
    ''' Сохраняет таблицу в базу
    ''' </summary>
    Public Sub SaveData(ByVal tbl As DataTable, ByVal dta As SQLiteDataAdapter)
        ' The builder derives insert, delete and update statements from the adapter's select
        ' command, and Update applies each row according to its row state. The builder, adapter
        ' and table are all disposed afterwards, so callers must not reuse them.
        Dim cmb As New SQLiteCommandBuilder(dta)
        dta.InsertCommand = cmb.GetInsertCommand
        dta.DeleteCommand = cmb.GetDeleteCommand
        dta.UpdateCommand = cmb.GetUpdateCommand
        dta.Update(tbl)

        cmb.Dispose()
        dta.Dispose()
        tbl.Dispose()
    End Sub

    ''' <summary>
    ''' Начинает Транзакцию, блокирует все запросы кроме текущего соединения
    ''' </summary>
    Public Function BeginTransaction() As Boolean
        Try
            OpenConnection()
            Transaction = DB_Connection.BeginTransaction()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Завершает Транзакцию, разрешает записи и чтение непосредственно без транзакции
    ''' </summary>
    Public Function EndTransaction() As Boolean
        Try
            Transaction.Commit()
            Transaction.Dispose()
            ' Clearing the field is what makes IsDbLocked return False again.
            Transaction = Nothing
            Return True
        Catch ex As Exception
            ' After a failed commit, roll back so no pending transaction stays on the connection.
            ' Without a begun transaction there is nothing to roll back.
            If Transaction IsNot Nothing Then
                Transaction.Rollback()
                Transaction.Dispose()
                Transaction = Nothing
            End If
            Return False
        End Try
    End Function

    Public Sub SaveByKey(tbl As String, Key As String, Val As String)
        ' Any exception, whether from the lookup or the save, is caught and not rethrown, so the
        ' caller cannot tell a failed save from a successful one.
        Try
            Dim Ta As New DataTable With {.TableName = tbl}
            Dim dr As DataRow = ReturnRowByKey(Ta, Key)
            If dr Is Nothing Then
                Dim da As New SQLiteDataAdapter
                LoadData(Ta, da, -1)
                ' The values fill the loaded columns in order, so the key goes into the second
                ' column and the value into the third.
                Ta.Rows.Add(-1, Key, Val)
                SaveData(Ta, da)
            Else
                ' The first column of the found row is read as the ID.
                Dim iID As Integer = CInt(ReturnRowByKey(Ta, Key)(0))
                Dim da As New SQLiteDataAdapter
                LoadData(Ta, da, iID)
                Ta.Rows.Item(0)("Value") = Val
                SaveData(Ta, da)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as SaveByKey, with the table fixed to tblOptions.
    ''' </summary>
    Public Sub SaveOptions(ByVal key As String, ByVal val As String)
        Try
            Dim Ta As New DataTable With {.TableName = "tblOptions"}
            Dim dr As DataRow = ReturnRowByKey(Ta, key)
            If dr Is Nothing Then
                Dim da As New SQLiteDataAdapter
                LoadData(Ta, da, -1)
                Ta.Rows.Add(-1, key, val)
                SaveData(Ta, da)
            Else
                Dim iID As Integer = CInt(ReturnRowByKey(Ta, key)(0))
                Dim da As New SQLiteDataAdapter
                LoadData(Ta, da, iID)
                Ta.Rows.Item(0)("Value") = val
                SaveData(Ta, da)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Function GetOptions(ByVal key As String) As String
        Dim Ta As New DataTable With {.TableName = "tblOptions"}
        ' Single quotes are doubled before the key goes into the filter, so it's becomes
        ' Key='it''s'. If no row matches, the function returns Nothing.
        Ta = LoadData(Ta, "Key='" & Replace(key, "'", "''") & "'")
        If Ta.Rows.Count > 0 Then
            Return CStr(Ta.Rows(0)("Value"))
        Else
            Return Nothing
        End If
    End Function

    Public Function IsDbLocked() As Boolean
        If Transaction Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function
End Module
