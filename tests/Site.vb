Option Explicit On

Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Web
Imports MySqlConnector
Imports Xunit

' The tests change shared rows (the Hospital row, the posting date): one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The database the site runs on: each test makes its own receipt rows.
Public Class Db
    ''' <summary>
    ''' Written as the only PostingDate row, so it is the maximum GetCreditBillPostDate reads.
    ''' Receipts entered or finished on it count as already posted into FA.
    ''' </summary>
    Public Shared ReadOnly PostDate As New Date(2020, 6, 30)
    Private Shared ReadOnly ConnectionString As String =
        If(Environment.GetEnvironmentVariable("BILLCANCEL_DB"), "Server=127.0.0.1;Port=3306;Database=insurance;User ID=insurance;Password=insurance")

    ''' <summary>
    ''' Runs once, before Db is first used. It empties the tables, locks and lines ahead of
    ''' receipts, then seeds the rows the tests rely on: two decimals, the posting date, customer C1
    ''' shown as "Test Insurer", patient P1 and rejection reason R1.
    ''' </summary>
    Shared Sub New()
        Execute("DELETE FROM BillLock; DELETE FROM ReceiptBill; DELETE FROM Receipt; DELETE FROM Patient; DELETE FROM Salutation;" &
                " DELETE FROM Customer; DELETE FROM RejectionReason; DELETE FROM Hospital; DELETE FROM PostingDate;" &
                " INSERT INTO Hospital VALUES (2); INSERT INTO PostingDate VALUES (@post); INSERT INTO Customer VALUES ('C1', 'Test Insurer');" &
                " INSERT INTO Salutation VALUES ('MR', 'Mr'); INSERT INTO Patient VALUES ('P1', 'MR', 'Test Patient');" &
                " INSERT INTO RejectionReason VALUES ('R1', 'Tariff difference')", New MySqlParameter("@post", PostDate))
    End Sub

    ''' <summary>
    ''' Opens a fresh connection for each call and returns the count ExecuteNonQuery reports.
    ''' </summary>
    Public Shared Function Execute(ByVal sql As String, ByVal ParamArray parameters() As MySqlParameter) As Integer
        Using connection As New MySqlConnection(ConnectionString), command As New MySqlCommand(sql, connection)
            command.Parameters.AddRange(parameters)
            connection.Open()
            Return command.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' The first row of the result; an empty result throws, which fails the test.
    ''' </summary>
    Public Shared Function Row(ByVal sql As String, ByVal ParamArray parameters() As MySqlParameter) As DataRow
        Dim table As New DataTable()
        Using adapter As New MySqlDataAdapter(sql, ConnectionString)
            adapter.SelectCommand.Parameters.AddRange(parameters)
            adapter.Fill(table)
        End Using
        Return table.Rows(0)
    End Function

    ' A receipt of customer C1 entered on entered (today when Nothing); returns its Rcc_Slno.
    Public Shared Function AddReceipt(ByVal rcNo As String, ByVal amount As Decimal, ByVal chequeNo As String, ByVal neftRef As String,
                                      Optional ByVal entered As Date? = Nothing) As Integer
        ' The same @date fills both Rcd_Date and Rcd_Entereddate, so one argument sets both.
        Execute("INSERT INTO Receipt (Rc_No, Rcd_Date, Rcd_Entereddate, Cuc_Code, Rcc_Amount, Rcc_Chqddno, Rcc_Neftrefno)" &
                " VALUES (@no, @date, @date, 'C1', @amount, @cheque, @neft)", New MySqlParameter("@no", rcNo),
                New MySqlParameter("@date", If(entered, Date.Today)), New MySqlParameter("@amount", amount),
                New MySqlParameter("@cheque", chequeNo), New MySqlParameter("@neft", neftRef))
        ' The receipt is looked up by Rc_No, and the setup runs only once per run, so each test
        ' must use its own receipt number.
        Return CInt(Row("SELECT Rcc_Slno FROM Receipt WHERE Rc_No = @no", New MySqlParameter("@no", rcNo))(0))
    End Function

    ' Bill line sl of the receipt, bill 'IP' + (rccSlno * 10 + sl), numbered billNo.
    Public Shared Sub AddBill(ByVal rccSlno As Integer, ByVal sl As Integer, ByVal billNo As String, ByVal amount As Decimal,
                              Optional ByVal extra As Decimal = 0, Optional ByVal writeOff As Decimal = 0,
                              Optional ByVal discount As Decimal = 0, Optional ByVal pending As Decimal = 0)
        Execute("INSERT INTO ReceiptBill (Rcc_Slno, Rcn_Sl, Modules, ModuleSlno, Billno, Billdate, Ptc_Code, Rcn_Amount, Rcn_Extamt, Rcn_Disput, Rdn_Discount, Rcn_Pendamt, Rjc_Code)" &
                " VALUES (@rcc, @sl, 'IP', @bill, @billno, '2020-01-15', 'P1', @amount, @extra, @writeoff, @discount, @pending, 'R1')",
                New MySqlParameter("@rcc", rccSlno), New MySqlParameter("@sl", sl), New MySqlParameter("@bill", rccSlno * 10 + sl),
                New MySqlParameter("@billno", billNo), New MySqlParameter("@amount", amount), New MySqlParameter("@extra", extra),
                New MySqlParameter("@writeoff", writeOff), New MySqlParameter("@discount", discount), New MySqlParameter("@pending", pending))
    End Sub

    Public Shared Sub Lock(ByVal rccSlno As Integer, ByVal sl As Integer)
        ' Uses the same rccSlno * 10 + sl under module 'IP', so the lock matches exactly the bill
        ' AddBill made for that line.
        Execute("INSERT INTO BillLock (Trc_Modules, Trc_Moduleslno) VALUES ('IP', @bill)", New MySqlParameter("@bill", rccSlno * 10 + sl))
    End Sub

    Public Shared Function Line(ByVal rccSlno As Integer, ByVal sl As Integer) As DataRow
        Return Row("SELECT * FROM ReceiptBill WHERE Rcc_Slno = @rcc AND Rcn_Sl = @sl", New MySqlParameter("@rcc", rccSlno), New MySqlParameter("@sl", sl))
    End Function

    Public Shared Function Receipt(ByVal rcNo As String) As DataRow
        Return Row("SELECT * FROM Receipt WHERE Rc_No = @no", New MySqlParameter("@no", rcNo))
    End Function
End Class

' A user's browser on the site: signs in through the stand-in, opens the page, posts its form back.
Public Class Browser
    ''' <summary>
    ''' BILLCANCEL_URL overrides the local default; relative addresses are resolved against this.
    ''' </summary>
    Public Shared ReadOnly Site As New Uri(If(Environment.GetEnvironmentVariable("BILLCANCEL_URL"), "http://127.0.0.1:8085/"))
    ''' <summary>
    ''' The cookie container carries the session cookie, so the signed-in user persists across Go
    ''' and Save.
    ''' </summary>
    Private ReadOnly _client As HttpClient
    ''' <summary>
    ''' The address of the last response after redirects; a relative form action is resolved against
    ''' it.
    ''' </summary>
    Private _address As Uri
    Public Html As String

    ''' <summary>
    ''' With followRedirects False, a redirect comes back as it is instead of being followed.
    ''' </summary>
    Public Sub New(Optional ByVal followRedirects As Boolean = True)
        _client = New HttpClient(New HttpClientHandler() With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = followRedirects})
    End Sub

    Public Shared Function PageAddress(ByVal rcNo As String) As String
        Return "/Insurance/BillCancelDetails.aspx?Rc_No=" & rcNo
    End Function

    ' Signs in as ADMIN and lands on the receipt's page.
    Public Shared Function Open(ByVal rcNo As String) As Browser
        Dim browser As New Browser()
        ' Login.aspx stores UserCode in the session and redirects to ReturnUrl. The client follows
        ' that redirect, so Html ends as the receipt page.
        browser.Go("Login.aspx?UserCode=ADMIN&ReturnUrl=" & HttpUtility.UrlEncode(PageAddress(rcNo)))
        Return browser
    End Function

    Public Function Go(ByVal address As String) As HttpResponseMessage
        Dim response As HttpResponseMessage = _client.GetAsync(New Uri(Site, address)).Result
        Keep(response)
        Return response
    End Function

    ' Ticks the given boxes, fills the given fields (name, value; Nothing leaves it out) and clicks Save.
    Public Sub Save(ByVal ParamArray fields() As String)
        Dim form As New Dictionary(Of String, String)()
        ' Copies every named hidden input, such as the page's view state, so the post reads as a
        ' postback of this very page.
        For Each input As Match In Regex.Matches(Html, "<input[^>]*type=""hidden""[^>]*>")
            Dim name As Match = Regex.Match(input.Value, "name=""([^""]*)""")
            If name.Success Then form(name.Groups(1).Value) = HttpUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
        Next
        ' The fields alternate name and value, and a given pair overrides a hidden value of the
        ' same name.
        For i As Integer = 0 To fields.Length - 1 Step 2
            If fields(i + 1) IsNot Nothing Then form(fields(i)) = fields(i + 1)
        Next
        ' Posting the button's name and text is how WebForms learns which button was clicked.
        form("BtnSave") = "Save[Alt+S]"
        ' The action attribute is HTML-encoded and may be relative, so it is decoded and then
        ' resolved against _address.
        Dim action As String = HttpUtility.HtmlDecode(Regex.Match(Html, "<form[^>]*action=""([^""]*)""").Groups(1).Value)
        Keep(_client.PostAsync(New Uri(_address, action), New FormUrlEncodedContent(form)).Result)
    End Sub

    Private Sub Keep(ByVal response As HttpResponseMessage)
        ' The RequestUri of the response's request is the final address after any redirect.
        _address = response.RequestMessage.RequestUri
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    ' The value of an input or the text of an element, by its id.
    Public Function Text(ByVal id As String) As String
        ' Group 1 is the tag name, group 2 its attributes containing the id, and group 3 the text
        ' up to the next tag; only the first match counts.
        Dim element As Match = Regex.Match(Html, "<(\w+)([^>]*\sid=""" & id & """[^>]*)>([^<]*)")
        Assert.True(element.Success, id & " is not on the page")
        If element.Groups(1).Value = "input" Then Return HttpUtility.HtmlDecode(Regex.Match(element.Groups(2).Value, "value=""([^""]*)""").Groups(1).Value)
        Return HttpUtility.HtmlDecode(element.Groups(3).Value.Trim())
    End Function

    ' The check box name of grid row index (0 for the first bill).
    Public Shared Function CancelBox(ByVal index As Integer) As String
        ' The first bill row is ctl02, so CancelBox(0) is "dgLIBatch$ctl02$chkCancel" and
        ' CancelBox(1) is "dgLIBatch$ctl03$chkCancel".
        Return String.Format("dgLIBatch$ctl{0:00}$chkCancel", index + 2)
    End Function

    Public Function Message(ByVal kind As String, ByVal text As String) As Boolean
        ' The page reports results by emitting ShowError('kind','text'), and the match is exact,
        ' quotes and punctuation included.
        Return Html.Contains("ShowError('" & kind & "','" & text & "')")
    End Function
End Class
