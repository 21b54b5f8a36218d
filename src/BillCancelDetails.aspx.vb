Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Web
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Core
Imports System.Math


Partial Class Insurance_BillCancelDetails
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' The page shows the bill rows of one receipt, chosen by the Rc_No and bilno query values,
    ''' with their totals and payment details, and lets the user cancel ticked rows or finish the
    ''' receipt. Page_Load binds the grid on the first request only. Later requests rely on hidden
    ''' fields in each grid row to carry the row keys back to BtnSave_Click. BtnSave_Click picks the
    ''' cancel or finish path, checks both against the accounts posting date, calls the InsuranceBLL
    ''' update and then rebinds. Fields such as erstring, modules, rcno and bill_no are shared
    ''' scratch state between these methods, not settings.
    ''' </summary>
    Dim ssql, erstring As String
    ''' <summary>
    ''' Used both for the hospital decimal lookup and for FormatDecimal. Each call reports any error
    ''' text through erstring.
    ''' </summary>
    Dim objLogin As New ClassDbFunctions()
    Dim dsData, CmbDset As New DataSet()
    ''' <summary>
    ''' modules is overwritten for every grid row, both in the save loop and in ClearAllLock, so
    ''' afterwards it holds the value of the last row read.
    ''' </summary>
    Dim strCond, modules, rights As String
    Dim i As Integer
    Dim strArr As Array
    ''' <summary>
    ''' rcno is set only in BtnSave_Click and bill_no only in BindBatchDetailsGrid, each from the
    ''' query string of the current request.
    ''' </summary>
    Dim rcno, bill_no As String
    Private _GenFun As New GenFunction

    ' Load Event 
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim objGenFun As New GenFunction
        ' The session is checked before any data is read or any control is filled.
        objGenFun.CheckSession()
        Dim objBLL As New Cylaza.Mediware.CAS.Domain.InsuranceBLL
        If Not IsPostBack Then
            ' hdndecimal holds the numeric format string that every amount label is passed through
            ' with Format. It is set only on the first load and comes back with the form on
            ' postbacks.
            hdndecimal.Value = objBLL.FormatDecimal()
            Dim billNo As String
            Dim requestNo As String
            requestNo = Request("Rc_No")
            billNo = Request("bilno")
            BindBatchDetailsGrid()
            ' Queued as client script, so it runs in the browser after the freshly bound grid has
            ' rendered.
            _GenFun.RunScript(Me, "chkAllChkd();", True)
        Else
            ' On every postback the finish and remarks rows are hidden and the reason row is
            ' shown. A validation failure in BtnSave_Click registers the opposite script later in
            ' the same request, so that script runs after this one and wins.
            RunScript("  $('#trfinish,#trremarksrow').attr('style', 'display:none');$('#trreasonrow').attr('style', 'display:normal');", True)
        End If
        ' Runs on every request, after any binding, because the grid rows are rebuilt and need
        ' their table sections set again.
        SetPager()
    End Sub

    ' Grid Bind Batch Details
    Sub BindBatchDetailsGrid()
        Dim finalamt As String
        Dim settlementCode As String
        ' Rc_No must be present, because its Length is read directly.
        If Request("Rc_No").Length > 0 Then
            settlementCode = Request("Rc_No")
        End If
        Dim reqNo As String
        reqNo = Request("ReqNo")
        Dim objHosp As New HospitalSettingsDto
        Dim Deci As Integer

        Dim dtTemp As New DataTable()
        Dim dtlCode As New DataTable()
        Dim dtbillcancel As New DataTable()
        Dim objBLL As New Cylaza.Mediware.CAS.Domain.InsuranceBLL
        Dim dtcustomer As New DataTable()
        bill_no = Request("bilno")
        ' The receipt number is left-padded with zeros to six characters, so "123" becomes
        ' "000123". BtnSave_Click builds svrcno in the same way.
        Dim rqno1 = settlementCode.Trim.PadLeft(6, "0")
        ' Nvl turns a null Hon_Decimal into 2, so the lookup always yields a decimal count.
        ssql = "Select Nvl(Hon_Decimal,2) From Hospital"
        Deci = objLogin.SingleValue(ssql, erstring)
        ' Any database error text is URL-encoded and shown on ErrorForm.aspx instead of this page.
        If erstring <> "" Then
            erstring = Server.UrlEncode(erstring)
            Response.Redirect("ErrorForm.aspx?ViewString=" + erstring)
        End If
        ' Two decimals or fewer gives the cap 9999999999.99, and three or more gives
        ' 999999999.999. Both are 13 characters wide. The chosen value is the first argument to
        ' GetBillDetailsforCancel.
        If Deci < 2 Or Deci = 2 Then
            finalamt = "9999999999.99"
        ElseIf Deci > 3 Or Deci = 3 Then
            finalamt = "999999999.999"
        End If
        dtTemp = New Cylaza.Mediware.CAS.Domain.InsuranceBLL().GetBillDetailsforCancel(finalamt, rqno1, bill_no)
        ' Two computed columns are inserted at positions 1 and 2 before binding. The lowercase
        ' "classes" used below still finds "Classes", because DataTable column lookup ignores case
        ' when the name is unique.
        dtTemp.Columns.Add("Classes").SetOrdinal(1)
        dtTemp.Columns.Add("StatusText").SetOrdinal(2)
        If dtTemp.Rows.Count > 0 Then
            For i As Integer = 0 To dtTemp.Rows.Count - 1
                Dim trc As String
                trc = dtTemp.Rows(i)("TRC_PKSLNO").ToString
                ' A TRC_PKSLNO above zero marks the row Locked. dgLIBatch_RowDataBound then hides
                ' the cancel checkbox of any row whose status label reads Locked.
                If CType(trc, Double) > 0 Then
                    dtTemp.Rows(i)("classes") = "Consulted Legends"
                    dtTemp.Rows(i)("StatusText") = "Locked"
                Else
                    dtTemp.Rows(i)("classes") = ""
                    dtTemp.Rows(i)("StatusText") = ""
                End If
            Next

            ' The receipt number and date in the header are taken from the first row only.
            lblReceiptNo.Text = dtTemp.Rows(0)("RC_NO").ToString
            lblReceiptDate.Text = _GenFun.GetDateString(CDate(dtTemp.Rows(0)("RCD_DATE")), "dd/MM/yyyy")
            dgLIBatch.DataSource = dtTemp
            dgLIBatch.DataBind()
            ' An Rcc_Finish of "F" means the receipt is already finished. The Finish box is
            ' pre-ticked and hidFinish is set to "Y".
            If Not IsDBNull(dtTemp.Rows(0)("Rcc_Finish")) Then
                If dtTemp.Rows(0)("Rcc_Finish") = "F" Then
                    chkFinish.Checked = True
                    hidFinish.Value = "Y"
                End If
            End If

            If Not IsDBNull(dtTemp.Rows(0)("Rcc_Finremarks")) Then
                txtFinRemarks.Text = dtTemp.Rows(0)("Rcc_Finremarks").ToString
            End If
        Else
            ' When there are no rows, a no-data message is shown, the toolbar is hidden and the
            ' amount labels are cleared.
            DivNoContent.Style.Add("display", "block")
            DivNoContent.Visible = True
            DivNoContent.InnerHtml = "<br /><div class='cssNoContent'>No data found.</div>"

            dgLIBatch.DataSource = Nothing
            dgLIBatch.DataBind()
            ToolDiv.Visible = False
            txtFinRemarks.Text = ""
            lblPaidamt.Text = ""
            lblExtraamt.Text = ""
            Span5.Visible = False
            Span2.Visible = False
            tdvalue.Style("display") = "none"
        End If
        finalamt = objLogin.FormatDecimal(erstring)
        If dtTemp.Rows.Count > 0 Then
            Dim chqdd, neftrefno As String
            Dim amt As Double
            Dim ext As Double
            Dim dis As Double
            Dim wri As Double
            Dim pen As Double
            Dim dis1 As Double
            Dim total As Double
            Dim extraamt As Double
            Dim writeoff As Double
            Dim pending As Double
            Dim division As String
            Dim chqamt As String
            ' Val reads the leading number of each string and gives 0 for an empty string, so null
            ' amounts add nothing. For example, Rcn_Amount values of 100.5 and 49.5 give a Paid
            ' amount of 150.
            For i As Integer = 0 To dtTemp.Rows.Count - 1
                amt = Val(dtTemp.Rows(i)("Rcn_Amount").ToString)
                ext = Val(dtTemp.Rows(i)("Rcn_Extamt").ToString)
                wri = Val(dtTemp.Rows(i)("RCN_DISPUT").ToString)
                dis1 = Val(dtTemp.Rows(i)("RDN_DISCOUNT").ToString)
                pen = Val(dtTemp.Rows(i)("RCN_PENDAMT").ToString)
                total = total + amt
                extraamt = extraamt + ext
                writeoff = writeoff + wri
                dis = dis + dis1
                pending = pending + pen
            Next
            lblPaidamt.Text = Format(total, hdndecimal.Value)
            lblExtraamt.Text = Format(extraamt, hdndecimal.Value)
            lblwriteoff.Text = Format(writeoff, hdndecimal.Value)
            lbldiscount.Text = Format(dis, hdndecimal.Value)
            lblpending.Text = Format(pending, hdndecimal.Value)
            division = CStr(0)

            ' The customer and payment details are looked up by the padded receipt number, with
            ' division "0".
            dtcustomer = New Cylaza.Mediware.CAS.Domain.InsuranceBLL().GetCustomerDetailsforDisplay(rqno1, division)
            hdndecimal.Value = New Cylaza.Mediware.CAS.Domain.InsuranceBLL().FormatDecimal()
            Span5.Visible = False
            Span2.Visible = False
            If dtcustomer.Rows.Count > 0 Then
                ' Each customer row overwrites the same labels, so the last row is what the user
                ' sees.
                For j As Integer = 0 To dtcustomer.Rows.Count - 1
                    lblCustomer.Text = dtcustomer.Rows(j)("Cuc_Name").ToString
                    chqdd = dtcustomer.Rows(j)("Rcc_Chqddno").ToString
                    neftrefno = dtcustomer.Rows(j)("RCC_NEFTREFNO").ToString
                    ' Comparing a string with Nothing treats Nothing as "", so this branch runs
                    ' when the cheque number is non-empty. A cheque number takes priority over an
                    ' NEFT reference.
                    If chqdd <> Nothing Then
                        lblChqNo.Text = dtcustomer.Rows(j)("Rcc_Chqddno").ToString
                        Span5.Visible = False
                        Span2.Visible = True
                        tdbank.Style.Add("display", "none")
                        tdbank.Style("display") = "none"
                    ElseIf neftrefno <> Nothing Then
                        lblChqNo.Text = dtcustomer.Rows(j)("RCC_NEFTREFNO").ToString
                        Span2.Visible = False
                        Span5.Visible = True
                        tdcheque.Style.Add("display", "none")
                        tdcheque.Style("display") = "none"
                    Else
                        tdbank.Style.Add("display", "none")
                        tdcheque.Style("display") = "none"
                        tdvalue.Style("display") = "none"
                    End If
                    chqamt = dtcustomer.Rows(j)("AMOUNT").ToString
                    lblChqAmt.Text = Format(Val(dtcustomer.Rows(j)("AMOUNT").ToString), hdndecimal.Value)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' When addScriptTag is True, the script is wrapped in a jQuery ready handler that also
    ''' triggers a change on #rmbType. Without it, the script runs as soon as the block is parsed.
    ''' </summary>
    Private Sub RunScript(ByVal [Script] As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            [Script] = "$(document).ready(function() {   " & [Script] + "});" & "$('#rmbType').trigger('change');"
        End If
        ' The key combines a timestamp with Rnd, so several blocks registered in one request get
        ' distinct keys and are not dropped as duplicates.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), [Script], True)
    End Sub

    'Save Button
    Protected Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Dim objGenFun As New GenFunction
        Try
            Dim flg As Boolean = False
            Dim dtsave As New DataTable()
            Dim chk As New CheckBox()
            If Request("Rc_No").Length > 0 Then
                rcno = Request("Rc_No")
            End If
            Dim usercode = CType(Session("UserCode"), String)
            Dim cancelled As Boolean
            Dim svrcno = rcno.Trim.PadLeft(6, "0")
            Dim Fremark = txtFinRemarks.Text
            Dim Remark = txtRemark.Text
            Dim lockcount As Integer
            ' The loop counts unticked rows. When that count equals the row count, nothing is
            ' ticked and the save becomes a finish. This includes an empty grid, where 0 equals 0.
            For cancel As Integer = 0 To dgLIBatch.Rows.Count - 1
                chk = DirectCast(dgLIBatch.Rows(cancel).FindControl("chkCancel"), CheckBox)
                If chk.Checked = True Then
                Else
                    lockcount = lockcount + 1
                End If
            Next
            If lockcount = dgLIBatch.Rows.Count Then
                ' Finishing requires remarks and a ticked Finish box. The finish rows are shown
                ' again, because Page_Load hid them on this postback.
                If txtFinRemarks.Text = "" Then
                    RunScript("$('#trfinish,#trremarksrow').attr('style', 'display:normal');$('#trreasonrow').attr('style', 'display:none');", True)
                    RunScript("ShowError('Warning','Enter remarks')")
                    txtFinRemarks.Focus()
                    Exit Sub
                End If
                If chkFinish.Checked = False Then
                    RunScript("ShowError('Warning','Please mark the receipt as finished')")
                    Exit Sub
                End If
                flg = True
            Else

                ' Cancelling requires a reason for cancellation.
                If txtRemark.Text = "" Then
                    RunScript("ShowError('Warning','Enter reason for cancel')")
                    txtRemark.Focus()
                    Exit Sub
                End If
                flg = False
            End If
            Dim dtCurPostDate As New DataTable()
            Dim CurPostDate As Date

            ' The latest accounts posting date is fetched here. If there is no row or the date is
            ' null, CurPostDate keeps its default of 1 January year 1, so every later date check
            ' passes.
            dtCurPostDate = New Cylaza.Mediware.CAS.Domain.InsuranceBLL().GetCreditBillPostDate()
            If Not dtCurPostDate Is Nothing Then
                If dtCurPostDate.Rows.Count > 0 Then
                    If Not IsDBNull(dtCurPostDate.Rows(0)("pod_date")) Then
                        CurPostDate = dtCurPostDate.Rows(0)("pod_date")
                    End If
                End If
            End If

            If flg = True Then
                Dim dtBal As New DataTable
                Dim finished As Boolean
                Dim _piBal As Double
                Dim finishDt As Date

                ' The finish path first checks the balance. A null Bal counts as 0, and any
                ' non-zero balance blocks the finish.
                dtBal = New InsuranceBLL().GetBalAmtForBillSettlement(svrcno)

                If dtBal.Rows.Count > 0 Then
                    _piBal = IIf(IsDBNull(dtBal.Rows(0)("Bal")), 0, dtBal.Rows(0)("Bal"))
                    If _piBal <> 0 Then
                        RunScript("ShowError('Warning','Cannot finish the receipt, amount is not tallied with detail amount.')")
                        Exit Sub
                    End If
                    ' For a receipt that is already finished, the stored RCD_FINALDATE must be
                    ' later than the posting date before the finish data is written again. When
                    ' RCD_FINALDATE is null, nothing is written and no message is shown.
                    If dtBal.Rows(0)("RCC_FINISH").ToString() = "F" Then


                        If Not IsDBNull(dtBal.Rows(0)("RCD_FINALDATE")) Then
                            finishDt = dtBal.Rows(0)("RCD_FINALDATE")


                            If finishDt.Date <= CurPostDate Then
                                RunScript("ShowError('Warning','Cannot update finish date . Already posted into FA.')")
                                Exit Sub
                            End If

                            finished = New InsuranceBLL().InsertFinishBillData(usercode, Fremark, svrcno)

                            If finished Then
                                RunScript("ShowError('Success','Bill successfully finished.')")
                                ' After a successful finish, ParentDialogClose is scheduled to run
                                ' 800 ms later.
                                _GenFun.RunScript(Me, "setTimeout( function(){ParentDialogClose();},800 );", False)
                            End If
                        End If
                    Else
                        finished = New InsuranceBLL().InsertFinishBillData(usercode, Fremark, svrcno)
                        If finished Then
                            RunScript("ShowError('Success','Bill successfully finished.')")
                            _GenFun.RunScript(Me, "setTimeout( function(){ParentDialogClose();},800 );", False)
                        End If
                    End If
                End If

            Else
                ' Each ticked row is cancelled from the keys held in its hidden fields. A row
                ' whose entry date is on or before the posting date stops the loop. Rows cancelled
                ' earlier in the loop stay cancelled, and the grid is not rebound.
                For bill As Integer = 0 To dgLIBatch.Rows.Count - 1
                    chk = DirectCast(dgLIBatch.Rows(bill).FindControl("chkCancel"), CheckBox)
                    Dim rccslno, bmcslno As String
                    Dim rcnsl As Integer
                    Dim rcnamt, rcnpamt, rcnextamt As Double
                    Dim entdate As String
                    rccslno = CType(dgLIBatch.Rows(bill).FindControl("hidrccslno"), HtmlInputHidden).Value
                    bmcslno = CType(dgLIBatch.Rows(bill).FindControl("hidbmcslno"), HtmlInputHidden).Value
                    rcnsl = CInt(CType(dgLIBatch.Rows(bill).FindControl("hidrcnsl"), HtmlInputHidden).Value)
                    rcnamt = CDbl(CType(dgLIBatch.Rows(bill).FindControl("hidrcnamt"), HtmlInputHidden).Value)
                    rcnpamt = CDbl(CType(dgLIBatch.Rows(bill).FindControl("hidrcnpendamt"), HtmlInputHidden).Value)
                    rcnextamt = CDbl(CType(dgLIBatch.Rows(bill).FindControl("hidrcnextamt"), HtmlInputHidden).Value)
                    modules = CType(dgLIBatch.Rows(bill).FindControl("hidmodules"), HtmlInputHidden).Value
                    entdate = CType(dgLIBatch.Rows(bill).FindControl("hidEntdate"), HtmlInputHidden).Value
                    If chk.Checked = True Then

                        Dim Edate As Date
                        ' The hidden entry date is parsed as dd/MM/yyyy into Edate.
                        _GenFun.ConvertToDate(entdate, Edate, "dd/MM/yyyy")
                        If Edate <= CurPostDate Then
                            RunScript("ShowError('Warning','Cannot cancel . Already posted into FA.')")
                            Exit Sub
                        End If

                        ' A False result is reported as another user holding the receipt. Each
                        ' ticked row registers its own message script.
                        cancelled = New InsuranceBLL().UpdateBillCancelDetails(rccslno, bmcslno, CStr(rcnsl), CStr(rcnamt), CStr(rcnpamt), CStr(rcnextamt), modules, Remark)
                        If Not cancelled Then
                            RunScript("ShowError('Warning','Another user opened the same receipt, cannot edit..')")
                        Else
                            RunScript("ShowError('Success','Data Cancelled Successfully..')")
                        End If
                    End If
                Next
                ' The grid is rebound so that cancelled rows and totals refresh, and SetPager runs
                ' again on the new rows.
                BindBatchDetailsGrid()
                SetPager()
            End If
        Catch _err As Exception
            ' The log entry records the method name, the exception message and the raw request
            ' URL.
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & _err.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, _err, "", "")
            RunScript("ShowError('Warning','Cannot save, an error occurred. Please try again.')")
        End Try
    End Sub

    ' Clear all Lock 
    Sub ClearAllLock()
        Dim dtcancel As New DataTable()
        Dim bmcslno As String
        Dim lockchk As CheckBox
        ' For each ticked row, DeleteBillDetails is called with that row's modules and bmcslno
        ' hidden values.
        For i = 0 To dgLIBatch.Rows.Count - 1
            lockchk = DirectCast(dgLIBatch.Rows(i).FindControl("chkCancel"), CheckBox)
            modules = CType(dgLIBatch.Rows(i).FindControl("hidmodules"), HtmlInputHidden).Value
            bmcslno = CType(dgLIBatch.Rows(i).FindControl("hidbmcslno"), HtmlInputHidden).Value
            If lockchk.Checked = True Then
                dtcancel = New Cylaza.Mediware.CAS.Domain.InsuranceBLL().DeleteBillDetails(modules, bmcslno)
            End If
        Next
    End Sub

    Protected Sub dgLIBatch_RowDataBound(sender As Object, e As GridViewRowEventArgs)
        ' Header and footer rows have no status label, so they are skipped.
        If Not e.Row.RowType = DataControlRowType.Header And Not e.Row.RowType = DataControlRowType.Footer Then
            Dim mstatus = CType(e.Row.FindControl("lblStatus"), Label).Text
            If mstatus = "Locked" Then
                Dim chk As CheckBox
                chk = CType(e.Row.FindControl("chkCancel"), CheckBox)
                chk.Visible = False
            End If

        End If


    End Sub

    Protected Sub dgLIBatch_RowCommand(sender As Object, e As GridViewCommandEventArgs)

    End Sub

    ' Grid View Header Height purpose 
    Private Sub SetPager()
        ' Header rows render inside thead and the bottom pager inside tfoot. HeaderRow and the
        ' pager rows are Nothing when they are not rendered, for example after binding Nothing,
        ' hence the checks.
        dgLIBatch.UseAccessibleHeader = True
        If Not IsNothing(dgLIBatch.HeaderRow) Then
            dgLIBatch.HeaderRow.TableSection = TableRowSection.TableHeader
        End If
        If Not IsNothing(dgLIBatch.TopPagerRow) Then
            dgLIBatch.TopPagerRow.TableSection = TableRowSection.TableHeader
        End If
        If Not IsNothing(dgLIBatch.BottomPagerRow) Then
            dgLIBatch.BottomPagerRow.TableSection = TableRowSection.TableFooter
        End If
    End Sub

End Class
