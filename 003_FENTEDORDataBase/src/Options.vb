Imports System.Runtime.CompilerServices

''' <summary>   
''' This file should be updated with own options table structure
''' </summary>

Public Module Options

    Public tblOptions_Scr As String = "CREATE TABLE tblOptions ([ID] Integer PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE, [Key] Text, [Value] Text)"

    ''' <summary>
    ''' Проверяет наличие Таблицы Оптионс, и при ее отсутствии создает ее
    ''' </summary>
    Public Sub CheckOptionsTable()
        ' Any failure of the probe query, not only a missing table, counts as absent and leads to
        ' creation.
        If Not IsTableExists("tblOptions") Then
            OpenConnection()
            ExecuteCommand(tblOptions_Scr)
        End If
    End Sub
End Module
