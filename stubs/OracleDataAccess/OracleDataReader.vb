' Stand-in for Oracle.DataAccess.Client.OracleDataReader (ODP.NET): wraps a SqliteDataReader and
' reports each column as Oracle would, from the type the column was declared with in SQLite
' (VARCHAR2(30) -> Varchar2 of size 30, NUMBER(10,2) -> Double 10,2, DATE -> Date ...). Names come
' back upper-case, as Oracle keeps unquoted names.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Oracle.DataAccess.Client

    Public Class OracleDataReader
        Inherits DbDataReader

        Private ReadOnly Inner As SqliteDataReader
        Private Cols() As OraCol

        Private Structure OraCol
            Dim OraType As OracleDbType
            Dim NetType As Type
            Dim Size As Object
            Dim Prec As Object
            Dim Scale As Object
        End Structure

        Friend Sub New(ByVal reader As SqliteDataReader)
            Inner = reader
            Describe()
        End Sub

        ''' <summary>Works out the Oracle type of each column of the current result.</summary>
        Private Sub Describe()
            ReDim Cols(Inner.FieldCount - 1)
            For I As Integer = 0 To Inner.FieldCount - 1
                Dim Decl As String = UCase(Trim(Inner.GetDataTypeName(I)))
                Dim Name As String = Regex.Replace(Trim(Regex.Replace(Decl, "\(.*?\)", "")), "\s+", " ")
                Dim Args As Match = Regex.Match(Decl, "\((\d+)[^,)]*(?:,\s*(-?\d+))?")
                Dim A1 As Object = If(Args.Success, CObj(CInt(Args.Groups(1).Value)), DBNull.Value)
                Dim A2 As Integer = If(Args.Groups(2).Success, CInt(Args.Groups(2).Value), 0)
                Dim C As New OraCol With {.NetType = GetType(String), .Size = DBNull.Value, .Prec = DBNull.Value, .Scale = DBNull.Value}
                If Name = "" Then
                    ' An expression has no declared type: numbers are Oracle NUMBER.
                    Select Case Type.GetTypeCode(Inner.GetFieldType(I))
                        Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Double, TypeCode.Decimal, TypeCode.Boolean
                            Name = "NUMBER"
                        Case TypeCode.DateTime
                            Name = "DATE"
                        Case TypeCode.Object
                            If Inner.GetFieldType(I) Is GetType(Byte()) Then Name = "BLOB"
                    End Select
                End If
                Select Case Name
                    Case "NUMBER", "NUMERIC", "DECIMAL", "DEC", "INTEGER", "INT", "SMALLINT"
                        If Not Args.Success And Name Like "*INT*" Then A1 = 38
                        C.Size = 22
                        C.Prec = A1
                        C.Scale = If(A1 Is DBNull.Value, DBNull.Value, CObj(A2))
                        If A1 Is DBNull.Value Then
                            C.OraType = OracleDbType.Decimal
                        ElseIf A2 = 0 And A1 < 5 Then
                            C.OraType = OracleDbType.Int16
                        ElseIf A2 = 0 And A1 < 10 Then
                            C.OraType = OracleDbType.Int32
                        ElseIf A2 = 0 And A1 < 19 Then
                            C.OraType = OracleDbType.Int64
                        ElseIf A2 > 0 And A1 <= 15 Then
                            C.OraType = OracleDbType.Double
                        Else
                            C.OraType = OracleDbType.Decimal
                        End If
                    Case "FLOAT", "REAL", "DOUBLE PRECISION"
                        C.OraType = OracleDbType.Decimal
                        C.Size = 22
                    Case "BINARY_DOUBLE"
                        C.OraType = OracleDbType.BinaryDouble
                        C.Size = 8
                    Case "BINARY_FLOAT"
                        C.OraType = OracleDbType.BinaryFloat
                        C.Size = 4
                    Case "DATE"
                        C.OraType = OracleDbType.Date
                        C.Size = 7
                    Case "TIMESTAMP"
                        C.OraType = OracleDbType.TimeStamp
                        C.Size = 11
                    Case "TIMESTAMP WITH TIME ZONE"
                        C.OraType = OracleDbType.TimeStampTZ
                        C.Size = 13
                    Case "TIMESTAMP WITH LOCAL TIME ZONE"
                        C.OraType = OracleDbType.TimeStampLTZ
                        C.Size = 11
                    ' INTERVAL columns keep String, the NetType default, as their .NET type in
                    ' this stub; ODP.NET gives TimeSpan for INTERVAL DAY TO SECOND and Int64 for
                    ' INTERVAL YEAR TO MONTH.
                    Case "INTERVAL DAY TO SECOND"
                        C.OraType = OracleDbType.IntervalDS
                    Case "INTERVAL YEAR TO MONTH"
                        C.OraType = OracleDbType.IntervalYM
                    Case "CHAR", "CHARACTER"
                        C.OraType = OracleDbType.Char
                        C.Size = If(A1 Is DBNull.Value, 1, A1)
                    Case "NCHAR"
                        C.OraType = OracleDbType.NChar
                        C.Size = If(A1 Is DBNull.Value, 1, A1)
                    Case "NVARCHAR2", "NVARCHAR"
                        C.OraType = OracleDbType.NVarchar2
                        C.Size = If(A1 Is DBNull.Value, 4000, A1)
                    Case "CLOB"
                        C.OraType = OracleDbType.Clob
                    Case "NCLOB"
                        C.OraType = OracleDbType.NClob
                    Case "LONG"
                        C.OraType = OracleDbType.Long
                    Case "XMLTYPE"
                        C.OraType = OracleDbType.XmlType
                    Case "BLOB"
                        C.OraType = OracleDbType.Blob
                    Case "BFILE"
                        C.OraType = OracleDbType.BFile
                    Case "LONG RAW"
                        C.OraType = OracleDbType.LongRaw
                    Case "RAW"
                        C.OraType = OracleDbType.Raw
                        C.Size = A1
                    Case Else
                        C.OraType = OracleDbType.Varchar2
                        C.Size = If(A1 Is DBNull.Value, 4000, A1)
                End Select
                Select Case C.OraType
                    Case OracleDbType.Decimal : C.NetType = GetType(Decimal)
                    Case OracleDbType.Int16 : C.NetType = GetType(Int16)
                    Case OracleDbType.Int32 : C.NetType = GetType(Int32)
                    Case OracleDbType.Int64 : C.NetType = GetType(Int64)
                    Case OracleDbType.Double, OracleDbType.BinaryDouble : C.NetType = GetType(Double)
                    Case OracleDbType.BinaryFloat : C.NetType = GetType(Single)
                    Case OracleDbType.Date, OracleDbType.TimeStamp, OracleDbType.TimeStampTZ, OracleDbType.TimeStampLTZ : C.NetType = GetType(DateTime)
                    Case OracleDbType.Blob, OracleDbType.BFile, OracleDbType.LongRaw, OracleDbType.Raw : C.NetType = GetType(Byte())
                End Select
                Cols(I) = C
            Next
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            ' Only the seven columns set below are reshaped to look like ODP.NET's; every other
            ' column of the schema table, and the set of columns itself, is SQLite's.
            Dim T As DataTable = Inner.GetSchemaTable()
            For Each Col As String In New String() {"ColumnName", "ProviderType", "ColumnSize", "NumericPrecision", "NumericScale", "DataType", "IsLong"}
                T.Columns(Col).ReadOnly = False
            Next
            For I As Integer = 0 To Math.Min(T.Rows.Count, Cols.Length) - 1
                Dim R As DataRow = T.Rows(I)
                R("ColumnName") = GetName(I)
                R("ProviderType") = CInt(Cols(I).OraType)
                R("ColumnSize") = Cols(I).Size
                R("NumericPrecision") = Cols(I).Prec
                R("NumericScale") = Cols(I).Scale
                R("DataType") = Cols(I).NetType
                R("IsLong") = Cols(I).OraType = OracleDbType.Clob Or Cols(I).OraType = OracleDbType.NClob Or Cols(I).OraType = OracleDbType.Long Or
                    Cols(I).OraType = OracleDbType.XmlType Or Cols(I).OraType = OracleDbType.Blob Or Cols(I).OraType = OracleDbType.LongRaw Or Cols(I).OraType = OracleDbType.BFile
            Next
            Return T
        End Function

        ''' <summary>The value in the .NET type of the column's Oracle type.</summary>
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Dim V As Object = Inner.GetValue(ordinal)
            Dim T As Type = Cols(ordinal).NetType
            If V Is DBNull.Value OrElse V.GetType() Is T Then Return V
            If T Is GetType(Byte()) Then Return Text.Encoding.UTF8.GetBytes(CStr(V))
            If TypeOf V Is Byte() Then Return Text.Encoding.UTF8.GetString(V)
            If T Is GetType(DateTime) And TypeOf V Is String Then Return DateTime.Parse(V, CultureInfo.InvariantCulture)
            Return Convert.ChangeType(V, T, CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim N As Integer = Math.Min(values.Length, FieldCount)
            For I As Integer = 0 To N - 1
                values(I) = GetValue(I)
            Next
            Return N
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return Cols(ordinal).NetType
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return Cols(ordinal).OraType.ToString()
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            ' Every name comes back upper-case here, even one created quoted in lower or mixed
            ' case, which ODP.NET would return as stored.
            Return UCase(Inner.GetName(ordinal))
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            For I As Integer = 0 To FieldCount - 1
                If String.Equals(GetName(I), name, StringComparison.OrdinalIgnoreCase) Then Return I
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return Inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return Convert.ToDateTime(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return New Guid(GetString(ordinal))
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal), CultureInfo.InvariantCulture)
        End Function

        ' The program reads LOBs whole through GetValue; these two are here because DbDataReader asks for them.
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            ' Both chunked readers throw in this stub, while ODP.NET reads LOB, LONG and RAW data
            ' in pieces through them.
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return Inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return Inner.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return Inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return Inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return Inner.RecordsAffected
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            NextResult = Inner.NextResult()
            If NextResult Then Describe()
        End Function

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Overrides Function GetEnumerator() As Collections.IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
