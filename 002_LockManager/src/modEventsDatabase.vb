' Prepares the shared event log adapter and fills a DataTable so that its date columns are in UTC
' mode. fnSet_DA_Events builds gACC_DA_Events on the shared connection con, using the caller's
' select and a positional insert into EventLog. It then passes the table to
' fnDatabaseFill_With_UTC_DateTime, which loads the schema, switches DateTime columns to UTC,
' restores the select and loads the rows. Both functions show a message box on error and return
' False.
Imports System.Data
Imports System.Data.OleDb


Friend Module modEventsDatabase

    ''' <summary>
    ''' This adapter is replaced on every fnSet_DA_Events call, so it only ever holds the most
    ''' recent select.
    ''' </summary>
    Friend gACC_DA_Events As OleDbDataAdapter
    Friend gdtEvents As System.Data.DataTable

    Friend Structure stEvent
        Public EventID As Byte
        Public CardID As UInteger
        Public EventDate As Date
        Public CardType As Byte
    End Structure

    'sva dogadjanja evidentiraju se u tabelu EventLog
    Friend Function fnSet_DA_Events(ByRef table As DataTable, ByRef SelectCommandX As String) As Boolean
        Try
            gACC_DA_Events = New OleDbDataAdapter(SelectCommandX, con)
            ' OleDb binds "?" markers by position, so the Parameters.Add order below must match
            ' the column list. The last argument of each Add names the DataRow column to read, for
            ' example Datum.
            gACC_DA_Events.InsertCommand = New OleDbCommand("INSERT INTO EventLog (EventID,CardID,Datum,CardType,PubRoomID) VALUES (?,?,?,?,?)", con)
            gACC_DA_Events.InsertCommand.Parameters.Add("@EventID", OleDbType.UnsignedTinyInt, 0, "EventID")
            gACC_DA_Events.InsertCommand.Parameters.Add("@CardID", OleDbType.UnsignedBigInt, 0, "CardID")
            gACC_DA_Events.InsertCommand.Parameters.Add("@Datum", OleDbType.Date, 0, "Datum")
            gACC_DA_Events.InsertCommand.Parameters.Add("@CardType", OleDbType.UnsignedTinyInt, 0, "CardType")
            gACC_DA_Events.InsertCommand.Parameters.Add("@PubRoomID", OleDbType.UnsignedTinyInt, 0, "PubRoomID")
            ' The schema query is built from TableName, so this name must match a real table
            ' before the fill.
            table.TableName = "EventLog"

            'fill database tabele with UTC time!!
            'not grid but database table
            If Not fnDatabaseFill_With_UTC_DateTime(table, gACC_DA_Events) Then Return False
            Return True

        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," & ex.Message)
            Return False
        End Try
    End Function

    Friend Function fnDatabaseFill_With_UTC_DateTime(ByRef tabela As DataTable, ByRef adapterAccess As OleDbDataAdapter) As Boolean

        Try
            Dim cmd As String = adapterAccess.SelectCommand.CommandText

            ' First add new columns.
            adapterAccess.SelectCommand.CommandText = "SELECT * FROM " + tabela.TableName + " WHERE 1 = 0"

            adapterAccess.Fill(tabela)

            For Each colonne As DataColumn In tabela.Columns
                If colonne.DataType Is Type.GetType(" System.DateTime") Then
                    CType(colonne, DataColumn).DateTimeMode = DataSetDateTime.Utc
                End If
            Next

            ' The caller's select is restored so that the row fill and any later Fill on this
            ' adapter use it.
            adapterAccess.SelectCommand.CommandText = cmd

            ' Rows are appended into the columns that already exist, so their dates keep the UTC
            ' mode set above.
            adapterAccess.Fill(tabela)
            Return True

        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," & ex.Message)
            Return False
        End Try
    End Function


End Module
