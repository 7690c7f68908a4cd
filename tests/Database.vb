Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The SQL Server stand-in, started once for the test run on a free port with a fresh database from
''' the shipped script. The program's connection setting points at it.
''' </summary>
Module Database
    Private ReadOnly connectionString As String = Start()

    Private Function Start() As String
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".db")
        Dim server As New Thread(Sub() SqlServer.Main({port.ToString(), file, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PhoneBookDB.sql")})) With {.IsBackground = True}
        server.Start()
        Do
            Try
                Using New TcpClient("127.0.0.1", port)
                End Using
                Exit Do
            Catch ex As SocketException
                Thread.Sleep(50)
            End Try
        Loop

        Dim text = "Data Source=127.0.0.1," & port & ";Initial Catalog=PhoneBookDB;User ID=phonebook;Password=phonebook"
        My.MySettings.Default("PhoneBookDBConnectionString") = text
        Return text
    End Function

    ''' <summary>Runs SQL on the stand-in and returns the rows it selects.</summary>
    Function Query(sql As String) As DataTable
        Dim rows As New DataTable
        Using adapter As New SqlDataAdapter(sql, connectionString)
            adapter.Fill(rows)
        End Using
        Return rows
    End Function

    ''' <summary>Every contact in the database, by code, as its fields joined by |.</summary>
    Function Contacts() As String()
        Return Query("SELECT * FROM PhoneBook ORDER BY RowID").Rows.Cast(Of DataRow)().Select(Function(row) String.Join("|", row.ItemArray)).ToArray()
    End Function
End Module
