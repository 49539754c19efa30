' Stand-in for Oracle.DataAccess.Client.OracleBulkCopy (ODP.NET): inserts the rows of a reader into
' the destination table of an open OracleConnection, in one SQLite transaction, raising
' OracleRowsCopied every NotifyAfter rows.
Imports Mono.Data.Sqlite

Namespace Oracle.DataAccess.Client

    Public Class OracleRowsCopiedEventArgs
        Inherits EventArgs

        Public Property Abort As Boolean
        Public ReadOnly Property RowsCopied As Long

        Public Sub New(ByVal rowsCopied As Long)
            Me.RowsCopied = rowsCopied
        End Sub
    End Class

    Public Class OracleBulkCopyColumnMappingCollection
        ' Source column name and destination column name of each mapping, in order.
        Friend ReadOnly Pairs As New List(Of String())

        ''' <summary>
        ''' Only name-to-name mappings can be added in this stub; ODP.NET's collection also takes
        ''' mappings by source and destination ordinal.
        ''' </summary>
        Public Sub Add(ByVal sourceColumn As String, ByVal destinationColumn As String)
            Pairs.Add(New String() {sourceColumn, destinationColumn})
        End Sub

        Public Sub Clear()
            Pairs.Clear()
        End Sub
    End Class

    Public Class OracleBulkCopy

        Private ReadOnly Conn As OracleConnection
        Public Property DestinationTableName As String
        Public Property BulkCopyTimeout As Integer
        Public Property NotifyAfter As Integer
        Public ReadOnly Property ColumnMappings As New OracleBulkCopyColumnMappingCollection

        Public Event OracleRowsCopied(ByVal sender As Object, ByVal eventArgs As OracleRowsCopiedEventArgs)

        Public Sub New(ByVal connection As OracleConnection)
            Conn = connection
        End Sub

        ''' <summary>
        ''' Without mappings, source column N goes into destination column N, as in ODP.NET. An
        ''' abort from the event handler keeps the rows copied so far and raises an error.
        ''' </summary>
        Public Sub WriteToServer(ByVal reader As IDataReader)
            Dim SrcCols As New List(Of Integer)
            Dim DestCols As New List(Of String)
            If ColumnMappings.Pairs.Count = 0 Then
                Dim Probe As SqliteCommand = Conn.Inner.CreateCommand()
                Probe.CommandText = "SELECT * FROM " & DestinationTableName & " WHERE 1=2"
                Using Dest As SqliteDataReader = Probe.ExecuteReader()
                    For I As Integer = 0 To Math.Min(reader.FieldCount, Dest.FieldCount) - 1
                        SrcCols.Add(I)
                        DestCols.Add(Dest.GetName(I))
                    Next
                End Using
            Else
                For Each Pair As String() In ColumnMappings.Pairs
                    SrcCols.Add(reader.GetOrdinal(Pair(0)))
                    DestCols.Add(Pair(1))
                Next
            End If

            Dim Cmd As SqliteCommand = Conn.Inner.CreateCommand()
            ' The timeout is set here on each single-row INSERT, whereas ODP.NET applies
            ' BulkCopyTimeout to the whole copy.
            Cmd.CommandTimeout = BulkCopyTimeout
            Dim Marks As New List(Of String)
            For I As Integer = 0 To DestCols.Count - 1
                Marks.Add(":p" & I)
                Cmd.Parameters.Add(New SqliteParameter(":p" & I))
            Next
            Cmd.CommandText = "INSERT INTO " & DestinationTableName & " (" & String.Join(",", DestCols) & ") VALUES (" & String.Join(",", Marks) & ")"

            Dim Copied As Long = 0
            Using Tr As SqliteTransaction = Conn.BeginTransaction()
                Cmd.Transaction = Tr
                Try
                    While reader.Read()
                        For I As Integer = 0 To SrcCols.Count - 1
                            Cmd.Parameters(I).Value = reader.GetValue(SrcCols(I))
                        Next
                        Cmd.ExecuteNonQuery()
                        Copied += 1
                        If NotifyAfter > 0 AndAlso Copied Mod NotifyAfter = 0 Then
                            Dim E As New OracleRowsCopiedEventArgs(Copied)
                            RaiseEvent OracleRowsCopied(Me, E)
                            If E.Abort Then Throw New OperationCanceledException("Bulk copy operation aborted after " & Copied & " rows")
                        End If
                    End While
                Finally
                    Tr.Commit()
                End Try
            End Using
        End Sub

        Public Sub Close()
        End Sub
    End Class

End Namespace
