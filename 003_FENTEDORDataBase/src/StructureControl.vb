' Tests whether a table exists by running a query for rows with ID=-1. Success means True and any
' exception means False, so a table without an ID column also reads as absent.
Imports System.Runtime.CompilerServices
Imports System.Data.SQLite

''' <summary>
''' Работа со структурой таблиц
''' </summary>

Public Module StructureControl


    ''' <summary>
    ''' Проверяет наличие таблицы
    ''' </summary>
    Public Function IsTableExists(ByVal tbl As DataTable) As Boolean

        Try
            ' The parameter is replaced with a new empty table that carries only the name, so the
            ' caller's table receives no columns.
            tbl = New DataTable With {.TableName = tbl.TableName}
            Using da = New SQLiteDataAdapter("Select * From " & tbl.TableName & " Where ID=-1", DB_Connection)

                da.Fill(tbl)
            End Using
            tbl.Dispose()

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Проверяет наличие таблицы по строке
    ''' </summary>
    Public Function IsTableExists(ByVal tbl As String) As Boolean
        Try
            ' For example, "tblOptions" gives "Select * From tblOptions Where ID=-1", with the
            ' name inserted exactly as written.
            Dim sql = String.Format("Select * From {0} Where ID=-1", tbl)
            Using da = New SQLiteDataAdapter(sql, DB_Connection)
                Dim tb As DataTable = New DataTable
                da.Fill(tb)
                tb.Dispose()
            End Using

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
