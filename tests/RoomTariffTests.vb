Imports System.IO
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql
Imports Xunit

''' <summary>Drives the page that start.sh serves, over HTTP with real postbacks, on rooms that each test
''' writes into the page's database after emptying the room tables.</summary>
Public Class RoomTariffTests
    ''' <summary>
    ''' Every GET and postback goes to this address; the first test expects the page title to begin
    ''' with the same module name.
    ''' </summary>
    Private Const PageUrl As String = "http://127.0.0.1:8080/FrontDesk/RoomTariff.aspx?Module=FrontDesk"
    ''' <summary>
    ''' Resolved once per test run; the tests read the served site's own web.config, so the database
    ''' and log folder they touch are the page's.
    ''' </summary>
    Private Shared ReadOnly SiteFolder As String = FindSiteFolder()
    Private Shared ReadOnly WebConfig As XDocument = XDocument.Load(Path.Combine(SiteFolder, "web.config"))
    ''' <summary>
    ''' Single() needs exactly one connection string entry in web.config, or type initialization
    ''' throws before any test runs.
    ''' </summary>
    Private Shared ReadOnly ConnectionString As String = WebConfig.Descendants("connectionStrings").Elements("add").Single().Attribute("connectionString").Value
    Private ReadOnly client As New HttpClient()
    ''' <summary>
    ''' Hidden field values gathered by Remember from the last answer; Send posts them back with
    ''' each request, the way the browser would.
    ''' </summary>
    Private ReadOnly fields As New Dictionary(Of String, String)

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts with empty room tables;
        ' rows go in the reverse of AddCategory's insert order, and HOSPITAL is left as it is.
        Execute("DELETE FROM ROOMCHARGE; DELETE FROM ROOMTYPE; DELETE FROM ROOMCATEGORY")
    End Sub

    <Fact>
    Public Sub OpenListsModuleCategoriesAndDecimals()
        AddCategory("GEN", "General", 1)
        AddCategory("ICU", "Intensive Care", 0)
        Dim html As String = Open()
        Assert.Matches(">\s*FrontDesk - Room Tariff<", html)
        ' The placeholder comes first with an empty value, then the categories in description
        ' order, matching GetRoomCategory's ORDER BY RCC_DESC.
        Assert.Equal({"=--Select--", "GEN=General", "ICU=Intensive Care"},
                     Regex.Matches(html, "<option[^>]*value=""([^""]*)"">([^<]*)<").Cast(Of Match).Select(Function(m) m.Groups(1).Value & "=" & m.Groups(2).Value))
        ' The value rests on the HOSPITAL rows already in the database, because the constructor
        ' does not touch that table.
        Assert.Equal("2", fields("hiddecimalcount"))
    End Sub

    <Fact>
    Public Sub SearchListsAllOrOneCategoryWithRentsAtTheHospitalsDecimals()
        AddCategory("GEN", "General", 2)
        AddCategory("PVT", "Private", 1)
        Open()
        Dim all As String = Search("")
        ' GEN rents are 1234.567+1 and +2, shown with two decimals as 1,235.57 and 1,236.57; PVT's
        ' single rent is 1,235.57; "General Ward" sorts before "Private Ward".
        Assert.Equal({"1,235.57", "1,236.57", "1,235.57"}, Cells(all, "lblDailyRent"))
        Assert.Equal({"10.13", "10.13", "10.13"}, Cells(all, "lblhrlyRent"))
        Assert.Contains("$('#SearchListDiv').show();", all)
        Dim one As String = Search("PVT")
        Assert.Single(Cells(one, "lblDailyRent"))
        Assert.Matches("<td[^>]*>Private Ward</td><td[^>]*>Private</td><td[^>]*>Charge 1</td>", one)
    End Sub

    <Fact>
    Public Sub PagerMovesToTheSecondPage()
        AddCategory("GEN", "General", 12)
        Open()
        Assert.Equal(10, Cells(Search(""), "lblDailyRent").Count)
        ' Page$2 in __EVENTARGUMENT is the grid's paging postback; with 12 charges it holds only
        ' the last two.
        Dim page2 As String = Post(True, "grdRoomSearch", "__EVENTTARGET", "grdRoomSearch", "__EVENTARGUMENT", "Page$2")
        Assert.Equal({"Charge 11", "Charge 12"}, Regex.Matches(page2, "<td[^>]*>(Charge \d+)</td>").Cast(Of Match).Select(Function(m) m.Groups(1).Value))
    End Sub

    <Fact>
    Public Sub ExportDownloadsEveryMatchingRowUnpaged()
        AddCategory("GEN", "General", 12)
        AddCategory("PVT", "Private", 1)
        Open()
        ' Setting the category directly and sending a full postback keeps the raw response, so its
        ' headers can be checked.
        fields("cmbRoomCatType") = "GEN"
        Dim response As HttpResponseMessage = Send(False, "__EVENTTARGET", "btnExportExcel")
        Dim body As String = response.Content.ReadAsStringAsync().Result
        Assert.Equal("attachment", response.Content.Headers.ContentDisposition.DispositionType)
        Assert.Equal("RoomTriffSearchResult.xls", response.Content.Headers.ContentDisposition.FileName)
        Assert.Equal("application/vnd.ms-excel", response.Content.Headers.ContentType.MediaType)
        ' All 12 GEN rows arrive, beyond the 10 a grid page shows, and none of PVT's.
        Assert.Equal(12, Cells(body, "lblDailyRent").Count)
        Assert.DoesNotContain("<form", body)
    End Sub

    <Theory>
    <InlineData("btnClear", True)>
    <InlineData("btnExit", False)>
    Public Sub ClearAndCloseEmptyTheGridAndResetTheCategory(button As String, async As Boolean)
        AddCategory("GEN", "General", 1)
        Open()
        Assert.Single(Cells(Search("GEN"), "lblDailyRent"))
        ' btnClear is posted as a partial postback and btnExit as a full one; both must empty the
        ' grid, hide the list and reselect the placeholder.
        Dim html As String = Post(async, button, "__EVENTTARGET", button)
        Assert.Empty(Cells(html, "lblDailyRent"))
        Assert.Contains("$('#SearchListDiv').hide();", html)
        Assert.Matches("<option selected=""selected"" value="""">--Select--</option>", html)
    End Sub

    <Fact>
    Public Sub CategoryWithoutChargesWarnsNoRooms()
        AddCategory("ICU", "Intensive Care", 0)
        Open()
        ' A category whose type has no charges yields no rows from GetRoomRate's joins, which
        ' leads to the warning.
        Dim html As String = Search("ICU")
        Assert.Contains("ShowError('Warning','No rooms found in given criteria');", html)
        Assert.Contains("$('#SearchListDiv').hide();", html)
    End Sub

    <Fact>
    Public Sub DatabaseFailureWarnsAndLogs()
        AddCategory("GEN", "General", 1)
        Open()
        ' Mirrors MapPath on an app-root "~/" setting: the LogFolder path taken below the site
        ' folder.
        Dim log As String = Path.Combine(SiteFolder, Setting("LogFolder").Replace("~/", ""), "ErrorLog.txt")
        ' Counting existing lines lets the check below look only at what this search appends.
        Dim linesBefore As Integer = If(File.Exists(log), File.ReadAllLines(log).Length, 0)
        ' Without ROOMCHARGE, GetRoomRate's query fails; the Finally restores the table even if
        ' Search throws, so later tests still find it.
        Execute("ALTER TABLE ROOMCHARGE RENAME TO ROOMCHARGE_AWAY")
        Dim html As String
        Try
            html = Search("")
        Finally
            Execute("ALTER TABLE ROOMCHARGE_AWAY RENAME TO ROOMCHARGE")
        End Try
        Assert.Contains("ShowError('Warning','Failed to search rooms');", html)
        ' Exactly one line is expected to be appended, and it must name the failing method.
        Assert.Contains("Method : RoomTariffSearch", File.ReadAllLines(log).Skip(linesBefore).Single())
    End Sub

    <Fact>
    Public Sub HeightAboveOneSetsThePageSize()
        AddCategory("GEN", "General", 5)
        Open()
        ' With 5 charges, a height of 3 is expected to cut the first grid page to 3 rows.
        fields("hidHeight") = "3"
        Assert.Equal(3, Cells(Search(""), "lblDailyRent").Count)
    End Sub

    <Fact>
    Public Sub QuoteInACategoryCodeKeepsTheSearchWorking()
        ' Both codes exist so that matching the wrong one shows as two rows instead of one; the
        ' quoted code must still return its single row.
        AddCategory("O'K", "Quoted", 1)
        AddCategory("OK", "Plain", 2)
        Open()
        Assert.Single(Cells(Search("O'K"), "lblDailyRent"))
    End Sub

    ' A category with one room type, "<name> Ward", that has the given number of charges "Charge n",
    ' each with a daily rent of 1234.567 + n and an hourly rate of 10.125.
    Private Sub AddCategory(code As String, name As String, charges As Integer)
        ' @p0 to @p2 are bound by Execute; the room type shares the category's code, and
        ' generate_series(1, 0) inserts no charges.
        Execute("INSERT INTO ROOMCATEGORY VALUES (@p0, @p1); INSERT INTO ROOMTYPE VALUES (@p0, @p1 || ' Ward', @p0);" &
                " INSERT INTO ROOMCHARGE (RT_CODE, RDN_CHARGETYPE, RDN_AMOUNT, RDN_HOURRATE)" &
                " SELECT @p0, 'Charge ' || n, 1234.567 + n, 10.125 FROM generate_series(1, @p2) n", code, name, charges)
    End Sub

    Private Function Open() As String
        ' Remembering the first page's hidden fields makes the following postbacks valid.
        Return Remember(client.GetStringAsync(PageUrl).Result)
    End Function

    Private Function Search(category As String) As String
        fields("cmbRoomCatType") = category
        ' Posting the button's name with its caption is what marks btnRoomSearch as the submitting
        ' button.
        Return Post(True, "btnRoomSearch", "btnRoomSearch", "Search[Alt+R]")
    End Function

    ' Posts the page's fields back with the given name/value pairs, as a partial (UpdatePanel) postback
    ' when async is True, and keeps the hidden fields of the answer for the next postback.
    Private Function Post(async As Boolean, control As String, ParamArray pairs() As String) As String
        ' These are the fields a partial postback carries: the script manager entry naming
        ' UpdatePanel1 and the triggering control, plus __ASYNCPOST.
        If async Then pairs = pairs.Concat({"ScriptManger1", "UpdatePanel1|" & control, "__ASYNCPOST", "true"}).ToArray()
        Return Remember(Send(async, pairs).Content.ReadAsStringAsync().Result)
    End Function

    Private Function Send(async As Boolean, ParamArray pairs() As String) As HttpResponseMessage
        ' A copy, so one request's overrides never leak into later ones; pairs is read as name,
        ' value, with later names replacing earlier ones.
        Dim values As New Dictionary(Of String, String)(fields)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            values(pairs(i)) = pairs(i + 1)
        Next
        Dim request As New HttpRequestMessage(HttpMethod.Post, PageUrl) With {.Content = New FormUrlEncodedContent(values)}
        ' This header asks ASP.NET AJAX for a delta answer, which Remember reads through its
        ' hiddenField segments.
        If async Then request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Dim response As HttpResponseMessage = client.SendAsync(request).Result
        ' A non-success status throws here, failing the test before its assertions run.
        response.EnsureSuccessStatusCode()
        Return response
    End Function

    Private Function Remember(html As String) As String
        ' Covers full pages; a hidden input with no value attribute is stored as an empty string.
        For Each input As Match In Regex.Matches(html, "<input[^>]*type=""hidden""[^>]*>")
            fields(Regex.Match(input.Value, "name=""([^""]+)""").Groups(1).Value) = Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value
        Next
        ' Covers delta answers, where hidden fields arrive as |hiddenField|name|value| segments.
        For Each hidden As Match In Regex.Matches(html, "\|hiddenField\|([^|]+)\|([^|]*)\|")
            fields(hidden.Groups(1).Value) = hidden.Groups(2).Value
        Next
        Return html
    End Function

    Private Shared Function Cells(html As String, label As String) As List(Of String)
        ' Returns the text of each grid label in page order, or an empty list when no grid rows
        ' are rendered.
        Return Regex.Matches(html, "id=""grdRoomSearch_\w+_" & label & "_\d+""[^>]*>([^<]*)<").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    Private Shared Sub Execute(sql As String, ParamArray values() As Object)
        ' Each statement opens its own connection; values bind in order as p0, p1 and so on.
        Using connection As New NpgsqlConnection(ConnectionString), command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Setting(key As String) As String
        ' Single throws when the key is missing or appears twice.
        Return WebConfig.Descendants("appSettings").Elements("add").Single(Function(e) e.Attribute("key").Value = key).Attribute("value").Value
    End Function

    Private Shared Function FindSiteFolder() As String
        Dim folder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up one folder at a time from the test output folder until one holds
        ' src/web.config.
        Do Until File.Exists(Path.Combine(folder.FullName, "src", "web.config"))
            folder = folder.Parent
        Loop
        Return Path.Combine(folder.FullName, "src")
    End Function
End Class
