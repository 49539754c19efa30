' Stand-in for Oracle.DataAccess.Client.OracleDataAdapter and OracleCommandBuilder (ODP.NET): the
' adapter fills through OracleCommand, and the builder makes the INSERT (and other) commands that
' Update sends, with :pN placeholders.
Namespace Oracle.DataAccess.Client

    Public Class OracleDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdating(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            SelectCommand = New OracleCommand(selectCommandText, New OracleConnection(selectConnectionString))
        End Sub

        Protected Overrides Sub OnRowUpdating(ByVal value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
            MyBase.OnRowUpdating(value)
        End Sub
    End Class

    Public Class OracleCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New(ByVal adapter As OracleDataAdapter)
            DataAdapter = adapter
        End Sub

        ' The builder reuses its parameters for each row (leaving out NOT NULL columns whose value is
        ' null), so the type one row's value gave a parameter is cleared for the next.
        Protected Overrides Sub ApplyParameterInfo(ByVal parameter As DbParameter, ByVal datarow As DataRow, ByVal statementType As StatementType, ByVal whereClause As Boolean)
            parameter.ResetDbType()
        End Sub

        Protected Overrides Function GetParameterName(ByVal parameterOrdinal As Integer) As String
            Return ":p" & parameterOrdinal
        End Function

        Protected Overrides Function GetParameterName(ByVal parameterName As String) As String
            Return ":" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(ByVal parameterOrdinal As Integer) As String
            Return ":p" & parameterOrdinal
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(ByVal adapter As DbDataAdapter)
            If adapter Is DataAdapter Then
                RemoveHandler CType(adapter, OracleDataAdapter).RowUpdating, AddressOf OnAdapterRowUpdating
            Else
                AddHandler CType(adapter, OracleDataAdapter).RowUpdating, AddressOf OnAdapterRowUpdating
            End If
        End Sub

        Private Sub OnAdapterRowUpdating(ByVal sender As Object, ByVal e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

End Namespace
