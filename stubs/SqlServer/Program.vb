' Stand-in for SQL Server: a small SQL Server replacement for this program's tests and runs. It speaks TDS 7.4 to
' Mono's System.Data.SqlClient (no TLS; SQL logins) and hands the work to PostgreSQL 15 through Npgsql, one
' PostgreSQL connection per client connection. T-SQL goes through Translator.Translate; BACKUP DATABASE and RESTORE DATABASE become pg_dump and pg_restore.
' Agreed with the Translator: every database made here has a schema dbo and a case-insensitive ICU collation named
' "ci" (public.ci); every session runs with datestyle 'ISO, MDY' and search_path dbo,public.
'
'   SqlServer [--port 1433] [--pg "<Npgsql connection string of the service account, without Database>"]
'   SqlServer --script <file.sql> --database <name> [--pg ...]      (runs a T-SQL script, batches split by GO)
' The service account may also come from the environment variable ZALVAVIA_PG. SQL logins connect to PostgreSQL
' as themselves; BACKUP/RESTORE and scripts use the service account.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports Npgsql

Module Program
    Public ServicePg As String = "Host=127.0.0.1;Port=5432;Username=postgres;Password=postgres"
    Const PgBin As String = "/usr/lib/postgresql/15/bin/"

    Function Main(args As String()) As Integer
        Dim port = 1433, script As String = Nothing, database As String = ""
        If Environment.GetEnvironmentVariable("ZALVAVIA_PG") <> "" Then ServicePg = Environment.GetEnvironmentVariable("ZALVAVIA_PG")
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--pg" : ServicePg = args(i + 1)
                Case "--script" : script = args(i + 1)
                Case "--database" : database = args(i + 1)
            End Select
        Next
        If script IsNot Nothing Then Return RunScript(script, database)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Listening on 127.0.0.1:" & port)
        Do
            Dim session As New TdsSession(listener.AcceptTcpClient())
            Dim t As New Threading.Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    ' Opens a PostgreSQL session on database ("" = the maintenance database), as user or else as the service account.
    Function OpenPg(database As String, Optional user As String = Nothing, Optional password As String = Nothing) As NpgsqlConnection
        Dim b As New NpgsqlConnectionStringBuilder(ServicePg) With {.Database = If(database = "", "postgres", database), .Pooling = False}
        If user IsNot Nothing Then b.Username = user : b.Password = password
        Dim cn As New NpgsqlConnection(b.ConnectionString)
        cn.Open()
        InitSession(cn)
        Return cn
    End Function

    Sub InitSession(cn As NpgsqlConnection)
        Exec(cn, "SET datestyle='ISO, MDY'; SET search_path=dbo,public")
    End Sub

    Sub Exec(cn As NpgsqlConnection, sql As String)
        Using cmd As New NpgsqlCommand(sql, cn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Function Quote(name As String) As String
        Return """" & name.Replace("""", """""") & """"
    End Function

    ' Creates the database when missing, with what the Translator relies on.
    Sub EnsureDatabase(name As String)
        Using cn = OpenPg("")
            Using cmd As New NpgsqlCommand("SELECT 1 FROM pg_database WHERE datname=$1", cn)
                cmd.Parameters.Add(New NpgsqlParameter With {.Value = name})
                If cmd.ExecuteScalar() Is Nothing Then Exec(cn, "CREATE DATABASE " & Quote(name))
            End Using
        End Using
        Using cn = OpenPg(name)
            Exec(cn, "CREATE SCHEMA IF NOT EXISTS dbo; CREATE COLLATION IF NOT EXISTS public.ci (provider = icu, locale = 'und-u-ks-level2', deterministic = false)")
        End Using
    End Sub

    ' The part sqlcmd -i plays: each batch (lines GO between them) translated and run; stops at the first error.
    Function RunScript(file As String, database As String) As Integer
        EnsureDatabase(database)
        Using cn = OpenPg(database)
            For Each batch In Regex.Split(IO.File.ReadAllText(file), "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                If batch.Trim() = "" Then Continue For
                Try
                    Exec(cn, Translator.Translate(batch))
                Catch ex As PostgresException
                    Console.Error.WriteLine(ex.MessageText & vbLf & batch)
                    Return 1
                End Try
            Next
        End Using
        Return 0
    End Function

    ReadOnly BackupRe As New Regex("^\s*(BACKUP|RESTORE)\s+DATABASE\s+(\[(?:[^\]]|\]\])*\]|\w+)\s+(?:TO|FROM)\s+DISK\s*=\s*N?'((?:[^']|'')*)'", RegexOptions.IgnoreCase)

    ' BACKUP DATABASE [db] TO DISK='path' and RESTORE DATABASE [db] FROM DISK='path' [WITH REPLACE].
    ' Returns Nothing when sql is neither, "" when done, else the error.
    Function BackupRestore(sql As String) As String
        Dim m = BackupRe.Match(sql)
        If Not m.Success Then Return Nothing
        Dim db = m.Groups(2).Value, path = m.Groups(3).Value.Replace("''", "'").Replace("\", "/")
        If db.StartsWith("[") Then db = db.Substring(1, db.Length - 2).Replace("]]", "]")
        If m.Groups(1).Value.ToUpper() = "BACKUP" Then Return PgTool("pg_dump", "-Fc", "-f", path, "-d", db)
        Dim bad = PgTool("pg_restore", "-l", path)
        If bad <> "" Then Return bad
        Using cn = OpenPg("")
            Exec(cn, "DROP DATABASE IF EXISTS " & Quote(db) & " WITH (FORCE)")
            Exec(cn, "CREATE DATABASE " & Quote(db))
        End Using
        Return PgTool("pg_restore", "-d", db, path)
    End Function

    ' Runs a PostgreSQL client tool as the service account; returns "" or its error output.
    Function PgTool(tool As String, ParamArray args As String()) As String
        Dim b As New NpgsqlConnectionStringBuilder(ServicePg)
        Dim psi As New ProcessStartInfo(PgBin & tool) With {.RedirectStandardError = True, .RedirectStandardOutput = True}
        For Each a In {"-h", b.Host, "-p", CStr(b.Port), "-U", b.Username}.Concat(args)
            psi.ArgumentList.Add(a)
        Next
        psi.Environment("PGPASSWORD") = b.Password
        Using p = Process.Start(psi)
            p.StandardOutput.ReadToEndAsync()
            Dim err = p.StandardError.ReadToEnd()
            p.WaitForExit()
            Return If(p.ExitCode = 0, "", err.Trim())
        End Using
    End Function
End Module
