' Stand-in for DevExpress v14.2 DataAccess (SqlDataSource, CustomSqlQuery, MsSqlConnectionParameters),
' written from the program's callers and the public documentation.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient

Namespace DevExpress.DataAccess.ConnectionParameters

    Public Enum MsSqlAuthorizationType
        Windows
        SqlServer
    End Enum

    Public MustInherit Class DataConnectionParametersBase
    End Class

    Public Class MsSqlConnectionParameters
        Inherits DataConnectionParametersBase
        Public Property ServerName As String
        Public Property DatabaseName As String
        Public Property UserName As String
        Public Property Password As String
        Public Property AuthorizationType As MsSqlAuthorizationType

        Public Sub New(serverName As String, databaseName As String, userName As String, password As String, authorizationType As MsSqlAuthorizationType)
            Me.ServerName = serverName
            Me.DatabaseName = databaseName
            Me.UserName = userName
            Me.Password = password
            Me.AuthorizationType = authorizationType
        End Sub

        Friend Function ConnectionString() As String
            Dim b As New SqlConnectionStringBuilder()
            b.DataSource = ServerName
            b.InitialCatalog = DatabaseName
            If AuthorizationType = MsSqlAuthorizationType.SqlServer Then
                b.UserID = UserName
                b.Password = Password
            Else
                b.IntegratedSecurity = True
            End If
            Return b.ConnectionString
        End Function
    End Class

End Namespace

Namespace DevExpress.DataAccess.Sql

    Public MustInherit Class SqlQuery
        Public Property Name As String
    End Class

    Public Class CustomSqlQuery
        Inherits SqlQuery
        Public Property Sql As String
    End Class

    ''' <summary>Runs the query named by the report's DataMember; a data source without connection
    ''' parameters (the designers' named connection) yields no data.</summary>
    Public Class SqlDataSource
        Inherits Component

        Public Property Name As String
        Public Property ConnectionName As String
        Public Property ResultSchemaSerializable As String
        Public Property ConnectionParameters As DevExpress.DataAccess.ConnectionParameters.DataConnectionParametersBase
        Public ReadOnly Property Queries As New List(Of SqlQuery)

        Public Sub New()
        End Sub

        Public Sub New(connectionParameters As DevExpress.DataAccess.ConnectionParameters.DataConnectionParametersBase)
            Me.ConnectionParameters = connectionParameters
        End Sub

        Friend Function Fill(member As String) As DataTable
            Dim p = TryCast(ConnectionParameters, DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters)
            If p Is Nothing Then Return Nothing
            Dim q As CustomSqlQuery = Nothing
            For Each sq In Queries
                If TypeOf sq Is CustomSqlQuery AndAlso (q Is Nothing OrElse String.Equals(sq.Name, member, StringComparison.OrdinalIgnoreCase)) Then q = sq
            Next
            If q Is Nothing Then Return Nothing
            Dim t As New DataTable(q.Name)
            Using da As New SqlDataAdapter(q.Sql, p.ConnectionString())
                da.Fill(t)
            End Using
            Return t
        End Function
    End Class

End Namespace
