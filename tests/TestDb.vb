Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Web
Imports System.Web.SessionState
Imports Npgsql

' The tests share one database: run them one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: a request with a signed-in session, and the database (db/setup.sh loads it).</summary>
Public Module TestDb

    ''' <summary>Makes the current request a signed-in one (user US1, hospital HO1, store ST1). Every test class
    ''' calls it first: once System.Web is loaded, Mono reads the settings (the connection string) only from
    ''' a hosted site's web.config, so the test folder (where App.config is copied as Web.config) is made one.</summary>
    Public Sub SignInSession()
        AppDomain.CurrentDomain.SetData(".appPath", AppDomain.CurrentDomain.BaseDirectory)
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        AppDomain.CurrentDomain.SetData(".:!MonoAspNetHostedApp!:.", "yes")
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/", ""), New HttpResponse(New StringWriter()))
        SessionStateUtility.AddHttpSessionStateToContext(HttpContext.Current, New HttpSessionStateContainer("test",
            New SessionStateItemCollection(), New HttpStaticObjectsCollection(), 20, True, HttpCookieMode.UseCookies, SessionStateMode.InProc, False))
        HttpContext.Current.Session("UserCode") = "US1"
        HttpContext.Current.Session("HoCode") = "HO1"
        HttpContext.Current.Session("StoreCounter") = "ST1"
    End Sub

    Public Function Scalar(ByVal sql As String) As Object
        Using conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            conn.Open()
            Return New NpgsqlCommand(sql, conn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Loads db/seed.sql again (it empties the tables first), for tests that change data.</summary>
    Public Sub ReloadSeed(<CallerFilePath> Optional ByVal here As String = "")
        Scalar(File.ReadAllText(Path.Combine(Path.GetDirectoryName(here), "..", "db", "seed.sql")))
    End Sub

    Public Function Column(ByVal dt As DataTable, ByVal name As String) As String()
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r(name), CultureInfo.InvariantCulture)).ToArray()
    End Function

    Public Function Names(ByVal dt As DataTable) As String()
        Return dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray()
    End Function

End Module
