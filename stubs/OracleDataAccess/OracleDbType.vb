' Stand-in for Oracle.DataAccess.Client.OracleDbType (ODP.NET): the Oracle column types a reader
' reports in its schema table's ProviderType column.
Namespace Oracle.DataAccess.Client

    Public Enum OracleDbType
        BFile = 101
        Blob = 102
        [Char] = 104
        Clob = 105
        [Date] = 106
        [Decimal] = 107
        [Double] = 108
        [Long] = 109
        LongRaw = 110
        Int16 = 111
        Int32 = 112
        Int64 = 113
        IntervalDS = 114
        IntervalYM = 115
        NClob = 116
        NChar = 117
        NVarchar2 = 119
        Raw = 120
        TimeStamp = 123
        TimeStampLTZ = 124
        TimeStampTZ = 125
        Varchar2 = 126
        XmlType = 127
        BinaryDouble = 132
        BinaryFloat = 133
    End Enum

End Namespace

Namespace Oracle.DataAccess.Types

    ''' <summary>
    ''' The program imports this namespace but uses none of its types; this one stands in for
    ''' ODP.NET's exception of the Oracle types so that the namespace exists.
    ''' </summary>
    Public Class OracleTypeException
        Inherits Exception
    End Class

End Namespace
