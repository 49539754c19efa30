Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Mono saves a setting that was not set in this run as an empty value; setting each one
        ' again keeps its default.
        Protected Overrides Sub OnSettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs)
            For Each P As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(P.Name) = Me(P.Name)
            Next
            MyBase.OnSettingsSaving(sender, e)
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SourceDB() As String
            Get
                Return CType(Me("SourceDB"), String)
            End Get
            Set(ByVal value As String)
                Me("SourceDB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property TargetDB() As String
            Get
                Return CType(Me("TargetDB"), String)
            End Get
            Set(ByVal value As String)
                Me("TargetDB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LastFolderPath() As String
            Get
                Return CType(Me("LastFolderPath"), String)
            End Get
            Set(ByVal value As String)
                Me("LastFolderPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("APPEND")> _
        Public Property LoadOpt() As String
            Get
                Return CType(Me("LoadOpt"), String)
            End Get
            Set(ByVal value As String)
                Me("LoadOpt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property ConsOpt() As String
            Get
                Return CType(Me("ConsOpt"), String)
            End Get
            Set(ByVal value As String)
                Me("ConsOpt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property IndOpt() As String
            Get
                Return CType(Me("IndOpt"), String)
            End Get
            Set(ByVal value As String)
                Me("IndOpt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property ImpDefVal() As String
            Get
                Return CType(Me("ImpDefVal"), String)
            End Get
            Set(ByVal value As String)
                Me("ImpDefVal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property JustUpdate() As String
            Get
                Return CType(Me("JustUpdate"), String)
            End Get
            Set(ByVal value As String)
                Me("JustUpdate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property DelRows() As String
            Get
                Return CType(Me("DelRows"), String)
            End Get
            Set(ByVal value As String)
                Me("DelRows") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("D")> _
        Public Property TruncDel() As String
            Get
                Return CType(Me("TruncDel"), String)
            End Get
            Set(ByVal value As String)
                Me("TruncDel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property Err_Allowed() As Integer
            Get
                Return CType(Me("Err_Allowed"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Err_Allowed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1000")> _
        Public Property DLRowBatchSize() As Integer
            Get
                Return CType(Me("DLRowBatchSize"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DLRowBatchSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("600")> _
        Public Property DefTimeout() As Integer
            Get
                Return CType(Me("DefTimeout"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefTimeout") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property MSSQL_Bulk() As String
            Get
                Return CType(Me("MSSQL_Bulk"), String)
            End Get
            Set(ByVal value As String)
                Me("MSSQL_Bulk") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("ACP")> _
        Public Property MSSQL_CodePage() As String
            Get
                Return CType(Me("MSSQL_CodePage"), String)
            End Get
            Set(ByVal value As String)
                Me("MSSQL_CodePage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSSQL_WorkDir() As String
            Get
                Return CType(Me("MSSQL_WorkDir"), String)
            End Get
            Set(ByVal value As String)
                Me("MSSQL_WorkDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property MSSQLIdInsert() As String
            Get
                Return CType(Me("MSSQLIdInsert"), String)
            End Get
            Set(ByVal value As String)
                Me("MSSQLIdInsert") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Y")> _
        Public Property MySQL_Bulk() As String
            Get
                Return CType(Me("MySQL_Bulk"), String)
            End Get
            Set(ByVal value As String)
                Me("MySQL_Bulk") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("localhost")> _
        Public Property MySrcServer() As String
            Get
                Return CType(Me("MySrcServer"), String)
            End Get
            Set(ByVal value As String)
                Me("MySrcServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3306")> _
        Public Property MySrcPort() As String
            Get
                Return CType(Me("MySrcPort"), String)
            End Get
            Set(ByVal value As String)
                Me("MySrcPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MySrcUserName() As String
            Get
                Return CType(Me("MySrcUserName"), String)
            End Get
            Set(ByVal value As String)
                Me("MySrcUserName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MySrcPwd() As String
            Get
                Return CType(Me("MySrcPwd"), String)
            End Get
            Set(ByVal value As String)
                Me("MySrcPwd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("localhost")> _
        Public Property MyTgtServer() As String
            Get
                Return CType(Me("MyTgtServer"), String)
            End Get
            Set(ByVal value As String)
                Me("MyTgtServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3306")> _
        Public Property MyTgtPort() As String
            Get
                Return CType(Me("MyTgtPort"), String)
            End Get
            Set(ByVal value As String)
                Me("MyTgtPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyTgtUserName() As String
            Get
                Return CType(Me("MyTgtUserName"), String)
            End Get
            Set(ByVal value As String)
                Me("MyTgtUserName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MyTgtPwd() As String
            Get
                Return CType(Me("MyTgtPwd"), String)
            End Get
            Set(ByVal value As String)
                Me("MyTgtPwd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQSrcServer() As String
            Get
                Return CType(Me("MSQSrcServer"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQSrcUserName() As String
            Get
                Return CType(Me("MSQSrcUserName"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcUserName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQSrcPwd() As String
            Get
                Return CType(Me("MSQSrcPwd"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcPwd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Server")> _
        Public Property MSQSrcAuthentication() As String
            Get
                Return CType(Me("MSQSrcAuthentication"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcAuthentication") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property MSQSrcSQLExpress() As String
            Get
                Return CType(Me("MSQSrcSQLExpress"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcSQLExpress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQSrcInsName() As String
            Get
                Return CType(Me("MSQSrcInsName"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcInsName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Y")> _
        Public Property MSQSrcVer2005() As String
            Get
                Return CType(Me("MSQSrcVer2005"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcVer2005") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("OLE")> _
        Public Property MSQSrcConnMethod() As String
            Get
                Return CType(Me("MSQSrcConnMethod"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcConnMethod") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQSrcOLEDBName() As String
            Get
                Return CType(Me("MSQSrcOLEDBName"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcOLEDBName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQSrcODBCDrv() As String
            Get
                Return CType(Me("MSQSrcODBCDrv"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQSrcODBCDrv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQTgtServer() As String
            Get
                Return CType(Me("MSQTgtServer"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQTgtUserName() As String
            Get
                Return CType(Me("MSQTgtUserName"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtUserName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQTgtPwd() As String
            Get
                Return CType(Me("MSQTgtPwd"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtPwd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Server")> _
        Public Property MSQTgtAuthentication() As String
            Get
                Return CType(Me("MSQTgtAuthentication"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtAuthentication") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property MSQTgtSQLExpress() As String
            Get
                Return CType(Me("MSQTgtSQLExpress"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtSQLExpress") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQTgtInsName() As String
            Get
                Return CType(Me("MSQTgtInsName"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtInsName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Y")> _
        Public Property MSQTgtVer2005() As String
            Get
                Return CType(Me("MSQTgtVer2005"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtVer2005") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("OLE")> _
        Public Property MSQTgtConnMethod() As String
            Get
                Return CType(Me("MSQTgtConnMethod"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtConnMethod") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQTgtOLEDBName() As String
            Get
                Return CType(Me("MSQTgtOLEDBName"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtOLEDBName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MSQTgtODBCDrv() As String
            Get
                Return CType(Me("MSQTgtODBCDrv"), String)
            End Get
            Set(ByVal value As String)
                Me("MSQTgtODBCDrv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property OraTgtUserName() As String
            Get
                Return CType(Me("OraTgtUserName"), String)
            End Get
            Set(ByVal value As String)
                Me("OraTgtUserName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property OraTgtPwd() As String
            Get
                Return CType(Me("OraTgtPwd"), String)
            End Get
            Set(ByVal value As String)
                Me("OraTgtPwd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property OraTgtHostName() As String
            Get
                Return CType(Me("OraTgtHostName"), String)
            End Get
            Set(ByVal value As String)
                Me("OraTgtHostName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property OraTgtSID() As String
            Get
                Return CType(Me("OraTgtSID"), String)
            End Get
            Set(ByVal value As String)
                Me("OraTgtSID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1521")> _
        Public Property OraTgtPort() As String
            Get
                Return CType(Me("OraTgtPort"), String)
            End Get
            Set(ByVal value As String)
                Me("OraTgtPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("N")> _
        Public Property OraTgtEZConnect() As String
            Get
                Return CType(Me("OraTgtEZConnect"), String)
            End Get
            Set(ByVal value As String)
                Me("OraTgtEZConnect") = value
            End Set
        End Property
    End Class
End Namespace
