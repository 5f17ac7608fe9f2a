Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Where the running site and its test database are (scripts/test.sh starts both), and the
''' tests' own rows in that database.
''' </summary>
Public Module Site
    Public ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("IPBILLING_URL"), "http://127.0.0.1:8080")
    Public ReadOnly ConnectionString As String = If(Environment.GetEnvironmentVariable("IPBILLING_DB"), "Host=127.0.0.1;Database=ipbilling_test;Username=ipbilling;Password=ipbilling")
    Public ReadOnly LogFile As String = Environment.GetEnvironmentVariable("IPBILLING_LOG")

    ''' <summary>Empties the tables and loads seed.sql.</summary>
    Public Sub Seed()
        Sql(File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "seed.sql")))
    End Sub

    ''' <summary>Runs SQL on the test database and gives back the first value of its answer.</summary>
    Public Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using con As New NpgsqlConnection(ConnectionString)
            con.Open()
            Using cmd As New NpgsqlCommand(text, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module

''' <summary>
''' A browser's part in a WebForms postback: keeps the session cookie and the form's fields, and
''' posts them back with the changes and the button a test gives.
''' </summary>
Public Class PageSession
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Private fields As New List(Of KeyValuePair(Of String, String))
    Private url As String
    Public Property Html As String

    Public Function Open(Optional ByVal query As String = "") As PageSession
        url = BaseUrl & "/IP/IpPackageBilling.aspx" & query
        Read(client.GetAsync(url).Result)
        Return Me
    End Function

    ''' <summary>Posts the form as the named submit button does, after setting the given fields
    ''' (name, value; a checkbox's value "" unticks it).</summary>
    Public Function Post(ByVal button As String, ParamArray changes() As String) As PageSession
        Dim sent As New List(Of KeyValuePair(Of String, String))(fields)
        For i As Integer = 0 To changes.Length - 1 Step 2
            Dim name As String = changes(i)
            sent.RemoveAll(Function(f) f.Key = name)
            If changes(i + 1) <> "" OrElse Not checkboxes.Contains(name) Then sent.Add(New KeyValuePair(Of String, String)(name, changes(i + 1)))
        Next
        If button <> "" Then sent.Add(New KeyValuePair(Of String, String)(button, "x"))
        Read(client.PostAsync(url, New FormUrlEncodedContent(sent)).Result)
        Return Me
    End Function

    ''' <summary>The value of the input with this name ("" when it has none).</summary>
    Public Function Value(ByVal name As String) As String
        Dim tag As Match = Regex.Match(Html, "<input\b[^>]*\bname=""" & Regex.Escape(name) & """[^>]*>")
        Return If(tag.Success, WebUtility.HtmlDecode(Attr(tag.Value, "value")), "")
    End Function

    ''' <summary>Names of the repeater's inputs with this id, in row order.</summary>
    Public Function RowFields(ByVal repeater As String, ByVal id As String) As List(Of String)
        Return Regex.Matches(Html, "\bname=""(" & repeater & "\$ctl\d+\$" & id & ")""").Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    Public Function IsChecked(ByVal name As String) As Boolean
        Return Regex.IsMatch(Html, "<input\b[^>]*\bname=""" & Regex.Escape(name) & """[^>]*\bchecked\b")
    End Function

    Private checkboxes As New HashSet(Of String)

    Private Sub Read(ByVal answer As HttpResponseMessage)
        Html = answer.Content.ReadAsStringAsync().Result
        If answer.StatusCode <> HttpStatusCode.OK Then Throw New Exception("HTTP " & CInt(answer.StatusCode) & ": " & Html)
        fields.Clear()
        checkboxes.Clear()
        For Each tag As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim name As String = Attr(tag.Value, "name")
            Dim type As String = Attr(tag.Value, "type").ToLowerInvariant()
            If name = "" OrElse type = "submit" OrElse type = "button" OrElse type = "image" Then Continue For
            If type = "checkbox" OrElse type = "radio" Then
                checkboxes.Add(name)
                If Not Regex.IsMatch(tag.Value, "\bchecked\b") Then Continue For
            End If
            fields.Add(New KeyValuePair(Of String, String)(name, WebUtility.HtmlDecode(If(type = "checkbox" AndAlso Attr(tag.Value, "value") = "", "on", Attr(tag.Value, "value")))))
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea\b[^>]*\bname=""([^""]+)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            fields.Add(New KeyValuePair(Of String, String)(area.Groups(1).Value, WebUtility.HtmlDecode(area.Groups(2).Value)))
        Next
    End Sub

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(m.Success, m.Groups(1).Value, "")
    End Function
End Class
