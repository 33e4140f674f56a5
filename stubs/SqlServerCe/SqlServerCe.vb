' STAND-IN for SQL Server CE (System.Data.SqlServerCe), which is not served for this machine.
' It is not the real engine: it holds only the members that the program calls and hands the work
' to SQLite through Debian's Mono.Data.Sqlite, so that the program's SQL runs as it is written.
' The database file is the name after the last "\" of the Data Source, in the folder named by
' MOSCAF_DATOS (else the current folder). A missing file is created, as the server that delivers
' the device's databases would: Datos\<name>.sql beside the program (the schema) runs first, then
' <name>.sql of the data folder (sample rows), when there is one.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Private cadena As String = ""
        Friend sqlite As SqliteConnection

        Public Property ConnectionString() As String
            Get
                Return cadena
            End Get
            Set(ByVal value As String)
                If sqlite IsNot Nothing AndAlso sqlite.State <> ConnectionState.Closed Then
                    Throw New InvalidOperationException("The connection is open.")
                End If
                cadena = value
                sqlite = Nothing
            End Set
        End Property

        ''' <summary>The SQLite connection of the file, created on first use (closed).</summary>
        Friend Function Base() As SqliteConnection
            If sqlite Is Nothing Then
                Dim m As Match = Regex.Match(cadena, "Data Source\s*=\s*""?([^"";]*)", RegexOptions.IgnoreCase)
                If Not m.Success Then Throw New ArgumentException("Data Source is missing.")
                Dim nombre As String = m.Groups(1).Value.Trim()
                nombre = nombre.Substring(nombre.LastIndexOf("\"c) + 1)
                Dim carpeta As String = Environment.GetEnvironmentVariable("MOSCAF_DATOS")
                If String.IsNullOrEmpty(carpeta) Then carpeta = Directory.GetCurrentDirectory()
                Dim archivo As String = Path.Combine(carpeta, nombre)
                Crear(archivo)
                sqlite = New SqliteConnection("Data Source=" & archivo)
            End If
            Return sqlite
        End Function

        Private Shared Sub Crear(ByVal archivo As String)
            SyncLock GetType(SqlCeConnection)
                SqliteFunction.RegisterFunction(GetType(Fecha))
                If File.Exists(archivo) Then Exit Sub
                Dim guion As String = Path.GetFileNameWithoutExtension(archivo) & ".sql"
                Using c As New SqliteConnection("Data Source=" & archivo)
                    c.Open()
                    For Each script As String In New String() {Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datos", guion), Path.Combine(Path.GetDirectoryName(archivo), guion)}
                        If File.Exists(script) Then
                            Using cmd As SqliteCommand = c.CreateCommand()
                                cmd.CommandText = File.ReadAllText(script)
                                cmd.ExecuteNonQuery()
                            End Using
                        End If
                    Next
                End Using
            End SyncLock
        End Sub

        Public Sub Open()
            Base().Open()
        End Sub

        Public Sub Close()
            If sqlite IsNot Nothing Then sqlite.Close()
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Dim c As New SqlCeCommand
            c.Connection = Me
            Return c
        End Function
    End Class

    Public Class SqlCeParameter
        Public ParameterName As String
        Public SqlDbType As SqlDbType = SqlDbType.NVarChar
        Public Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal type As SqlDbType)
            ParameterName = name
            SqlDbType = type
        End Sub

        ''' <summary>The value as SQLite stores it: dates as yyyy-MM-dd HH:mm:ss, read from text in
        ''' the current culture when the parameter is declared DateTime.</summary>
        Friend Function ValorBase() As Object
            Dim v As Object = Value
            If v Is Nothing Then Return DBNull.Value
            If SqlDbType = SqlDbType.DateTime AndAlso TypeOf v Is String Then v = DateTime.Parse(CStr(v), CultureInfo.CurrentCulture)
            If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Return v
        End Function
    End Class

    Public Class SqlCeParameterCollection
        Inherits List(Of SqlCeParameter)

        Public Overloads Function Add(ByVal p As SqlCeParameter) As SqlCeParameter
            MyBase.Add(p)
            Return p
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As SqlCeParameter
            Return Add(New SqlCeParameter(name, value))
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As SqlCeParameter
            Get
                Dim p As SqlCeParameter = Find(Function(x) String.Equals(x.ParameterName, name, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then Throw New IndexOutOfRangeException(name)
                Return p
            End Get
        End Property
    End Class

    Public Class SqlCeCommand
        Public Connection As SqlCeConnection
        Public CommandText As String = ""
        Public ReadOnly Parameters As New SqlCeParameterCollection

        ''' <summary>The SQLite command of this text and these values, in SQLite's dialect.</summary>
        Friend Function Base() As SqliteCommand
            Dim c As New SqliteCommand(Traducir(CommandText), Connection.Base())
            For Each p As SqlCeParameter In Parameters
                c.Parameters.Add(New SqliteParameter(p.ParameterName.ToLowerInvariant(), p.ValorBase()))
            Next
            Return c
        End Function

        ''' <summary>SQL Server CE's dialect in SQLite's: "+" between strings becomes "||",
        ''' convert(NVarchar, X, 103) the date X as dd/mm/yyyy, and parameter names lower case.</summary>
        Friend Shared Function Traducir(ByVal sql As String) As String
            Dim r As New StringBuilder
            Dim comilla As Boolean = False
            Dim parametro As Boolean = False
            For i As Integer = 0 To sql.Length - 1
                Dim ch As Char = sql(i)
                If ch = "'"c Then comilla = Not comilla
                parametro = Not comilla AndAlso (ch = "@"c OrElse (parametro AndAlso (Char.IsLetterOrDigit(ch) OrElse ch = "_"c)))
                If Not comilla AndAlso ch = "+"c Then
                    r.Append("||")
                ElseIf parametro Then
                    r.Append(Char.ToLowerInvariant(ch))
                Else
                    r.Append(ch)
                End If
            Next
            Return Regex.Replace(r.ToString(), "(?i)convert\s*\(\s*nvarchar\s*,\s*([^,()]+?)\s*,\s*103\s*\)", "strftime('%d/%m/%Y', $1)")
        End Function

        Public Sub Prepare()
            If Connection Is Nothing OrElse Connection.sqlite Is Nothing OrElse Connection.sqlite.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("Prepare needs an open connection.")
            End If
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = Base()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using c As SqliteCommand = Base()
                Return c.ExecuteScalar()
            End Using
        End Function
    End Class

    Public Class SqlCeDataAdapter
        Public SelectCommand As SqlCeCommand

        ''' <summary>Opens and closes a closed connection itself, as ADO.NET adapters do.</summary>
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Using a As New SqliteDataAdapter(SelectCommand.Base())
                Return a.Fill(dataSet)
            End Using
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal startRecord As Integer, ByVal maxRecords As Integer, ByVal srcTable As String) As Integer
            Using a As New SqliteDataAdapter(SelectCommand.Base())
                Return a.Fill(dataSet, startRecord, maxRecords, srcTable)
            End Using
        End Function
    End Class

    ''' <summary>The collation of the schema's DATETIME columns: values compare as dates, whether
    ''' stored as yyyy-MM-dd HH:mm:ss or given as text of the current culture (15/12/2026).</summary>
    <SqliteFunction(Name:="FECHA", FuncType:=FunctionType.Collation)>
    Public Class Fecha
        Inherits SqliteFunction

        Public Overrides Function Compare(ByVal param1 As String, ByVal param2 As String) As Integer
            Dim a, b As DateTime
            If Leer(param1, a) AndAlso Leer(param2, b) Then Return DateTime.Compare(a, b)
            Return String.CompareOrdinal(param1, param2)
        End Function

        Private Shared Function Leer(ByVal texto As String, ByRef fecha As DateTime) As Boolean
            Return DateTime.TryParseExact(texto, New String() {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"}, CultureInfo.InvariantCulture, DateTimeStyles.None, fecha) _
                OrElse DateTime.TryParse(texto, CultureInfo.CurrentCulture, DateTimeStyles.None, fecha)
        End Function
    End Class

End Namespace
