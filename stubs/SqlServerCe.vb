' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which no registry serves for this
' machine and which runs on Windows only. It holds just the members that S_Vegetal calls and hands
' every statement, with its parameters, to SQLite through Mono.Data.Sqlite, on the .sdf file that
' the connection string names (the databases are SQLite files here).
Imports System.Data
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Public Property ConnectionString As String = ""
        Private abierta As SqliteConnection

        ' The file named by Data Source: "file:" and quotes dropped, backslashes made slashes.
        ' Password and Max Database Size have no use in SQLite and are ignored.
        Friend Function Sqlite() As SqliteConnection
            If abierta IsNot Nothing Then Return abierta
            Dim fuente As Match = Regex.Match(ConnectionString, "Data Source\s*=\s*""?([^"";]*)", RegexOptions.IgnoreCase)
            Dim archivo As String = fuente.Groups(1).Value.Trim
            If archivo.StartsWith("file:") Then archivo = archivo.Substring(5)
            Return New SqliteConnection("Data Source=" & archivo.Replace("\", "/") & ";Version=3;FailIfMissing=True")
        End Function

        Public Sub Open()
            abierta = Sqlite()
            abierta.Open()
        End Sub

        Public Sub Close()
            If abierta IsNot Nothing Then abierta.Close()
            abierta = Nothing
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Dim comando As New SqlCeCommand
            comando.Connection = Me
            Return comando
        End Function
    End Class

    Public Class SqlCeCommand
        Public Property Connection As SqlCeConnection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New SqlCeParameterCollection

        ' SQL Server joins text with +; next to a text literal SQLite needs ||.
        Friend Function Sqlite(ByVal conexion As SqliteConnection) As SqliteCommand
            Dim comando As New SqliteCommand(Regex.Replace(CommandText, "(?<=')\s*\+|\+\s*(?=')", "||"), conexion)
            For Each p As SqlCeParameter In Parameters.Lista
                Dim parametro As New SqliteParameter(p.ParameterName, If(p.Value, DBNull.Value))
                If p.Tipo.HasValue Then parametro.DbType = p.Tipo.Value
                comando.Parameters.Add(parametro)
            Next
            Return comando
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Sqlite(AbiertaOError()).ExecuteNonQuery()
        End Function

        ' Compiles the statement on the open connection; values are bound when it runs.
        Public Sub Prepare()
            Sqlite(AbiertaOError()).Prepare()
        End Sub

        Private Function AbiertaOError() As SqliteConnection
            Dim conexion As SqliteConnection = Connection.Sqlite()
            If conexion.State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is not open.")
            Return conexion
        End Function
    End Class

    Public Class SqlCeParameterCollection
        Friend ReadOnly Lista As New List(Of SqlCeParameter)

        Public Function Add(ByVal parametro As SqlCeParameter) As SqlCeParameter
            Lista.Add(parametro)
            Return parametro
        End Function

        Public Function AddWithValue(ByVal nombre As String, ByVal valor As Object) As SqlCeParameter
            Return Add(New SqlCeParameter(nombre, valor))
        End Function

        Public Sub Clear()
            Lista.Clear()
        End Sub

        Default Public ReadOnly Property Item(ByVal nombre As String) As SqlCeParameter
            Get
                Return Lista.Find(Function(p) p.ParameterName = nombre)
            End Get
        End Property
    End Class

    Public Class SqlCeParameter
        Public Property ParameterName As String
        Public Property Value As Object
        Friend Tipo As DbType?

        Public Sub New(ByVal nombre As String, ByVal valor As Object)
            ParameterName = nombre
            Value = valor
        End Sub

        Public Sub New(ByVal nombre As String, ByVal tipo As SqlDbType)
            ParameterName = nombre
            Select Case tipo
                Case SqlDbType.DateTime : Me.Tipo = DbType.DateTime
                Case SqlDbType.Decimal : Me.Tipo = DbType.Decimal
                Case Else : Me.Tipo = DbType.String
            End Select
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Public Property SelectCommand As SqlCeCommand

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Adaptador().Fill(dataSet)
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal startRecord As Integer, ByVal maxRecords As Integer, ByVal srcTable As String) As Integer
            Return Adaptador().Fill(dataSet, startRecord, maxRecords, srcTable)
        End Function

        ' Like SQL Server Compact's adapter, it opens a closed connection and closes it again.
        Private Function Adaptador() As SqliteDataAdapter
            Return New SqliteDataAdapter(SelectCommand.Sqlite(SelectCommand.Connection.Sqlite()))
        End Function
    End Class

End Namespace
