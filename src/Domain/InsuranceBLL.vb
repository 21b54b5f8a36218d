Option Explicit On

Imports Cylaza.Mediware.CAS.Core
Imports MySqlConnector

Namespace Cylaza.Mediware.CAS.Domain

    ' Insurance receipt settlement: the bills a receipt settles, their cancelling and the receipt's finishing.
    Public Class InsuranceBLL

        ' The bill lines of the receipt that are not cancelled (only bill billNo when one is given),
        ' amounts rounded to the decimals of amountFormat ("9999999999.99").
        Public Function GetBillDetailsforCancel(ByVal amountFormat As String, ByVal receiptNo As String, ByVal billNo As String) As DataTable
            Dim decimals As Integer = If(amountFormat.Contains("."), amountFormat.Length - amountFormat.IndexOf("."c) - 1, 0)
            Return ClassDbFunctions.GetTable(
                "SELECT ROW_NUMBER() OVER (ORDER BY n.Rcn_Sl) AS Sl, n.Billno, COUNT(*) OVER (PARTITION BY n.Modules, n.ModuleSlno) AS DetCount, n.Billdate," &
                " ROUND(n.Rcn_Amount, @dec) AS Rcn_Amount, ROUND(n.Rcn_Extamt, @dec) AS Rcn_Extamt, ROUND(n.Rcn_Disput, @dec) AS RCN_DISPUT," &
                " ROUND(n.Rdn_Discount, @dec) AS RDN_DISCOUNT, ROUND(n.Rcn_Pendamt, @dec) AS RCN_PENDAMT, c.Rcc_Remarks, j.Rjc_Reason, s.Sac_Alias AS SAC_ALIAS, p.Ptc_Ptname," &
                " IFNULL((SELECT MAX(l.Trc_Pkslno) FROM BillLock l WHERE l.Trc_Modules = n.Modules AND l.Trc_Moduleslno = n.ModuleSlno), 0) AS TRC_PKSLNO," &
                " c.Rc_No AS RC_NO, c.Rcd_Date AS RCD_DATE, c.Rcc_Finish, c.Rcc_Finremarks, c.Rcc_Slno AS RCC_slno, n.ModuleSlno, n.Rcn_Sl AS rcn_sl, n.Modules, c.Rcd_Entereddate" &
                " FROM Receipt c JOIN ReceiptBill n ON n.Rcc_Slno = c.Rcc_Slno" &
                " LEFT JOIN RejectionReason j ON j.Rjc_Code = n.Rjc_Code LEFT JOIN Patient p ON p.Ptc_Code = n.Ptc_Code LEFT JOIN Salutation s ON s.Sac_Code = p.Sac_Code" &
                " WHERE c.Rc_No = @no AND n.Rcn_Cancel = 'N' AND (@bill = '' OR n.Billno = @bill) ORDER BY n.Rcn_Sl",
                New MySqlParameter("@dec", decimals), New MySqlParameter("@no", receiptNo), New MySqlParameter("@bill", If(billNo, "")))
        End Function

        ' The receipt's customer, cheque/DD no, bank ref no and amount; the page passes division "0" (every division).
        Public Function GetCustomerDetailsforDisplay(ByVal receiptNo As String, ByVal division As String) As DataTable
            Return ClassDbFunctions.GetTable(
                "SELECT u.Cuc_Name, c.Rcc_Chqddno, c.Rcc_Neftrefno AS RCC_NEFTREFNO, c.Rcc_Amount AS AMOUNT" &
                " FROM Receipt c JOIN Customer u ON u.Cuc_Code = c.Cuc_Code WHERE c.Rc_No = @no",
                New MySqlParameter("@no", receiptNo))
        End Function

        Public Function FormatDecimal() As String
            Dim errorText As String = ""
            Return New ClassDbFunctions().FormatDecimal(errorText)
        End Function

        ' The date up to which credit bills were posted into FA.
        Public Function GetCreditBillPostDate() As DataTable
            Return ClassDbFunctions.GetTable("SELECT MAX(Pod_Date) AS pod_date FROM PostingDate")
        End Function

        ' Bal: the receipt amount less the paid and extra amounts of its bill lines that are not cancelled (0 when tallied).
        Public Function GetBalAmtForBillSettlement(ByVal receiptNo As String) As DataTable
            Return ClassDbFunctions.GetTable(
                "SELECT c.Rcc_Amount - IFNULL((SELECT SUM(n.Rcn_Amount + n.Rcn_Extamt) FROM ReceiptBill n WHERE n.Rcc_Slno = c.Rcc_Slno AND n.Rcn_Cancel = 'N'), 0) AS Bal," &
                " c.Rcc_Finish AS RCC_FINISH, c.Rcd_Finaldate AS RCD_FINALDATE FROM Receipt c WHERE c.Rc_No = @no",
                New MySqlParameter("@no", receiptNo))
        End Function

        Public Function InsertFinishBillData(ByVal userCode As String, ByVal remarks As String, ByVal receiptNo As String) As Boolean
            Return ClassDbFunctions.Execute(
                "UPDATE Receipt SET Rcc_Finish = 'F', Rcc_Finremarks = @remarks, Rcd_Finaldate = CURDATE(), Rcc_Finuser = @user WHERE Rc_No = @no",
                New MySqlParameter("@remarks", remarks), New MySqlParameter("@user", userCode), New MySqlParameter("@no", receiptNo)) > 0
        End Function

        ' Cancels the bill line only while it is as the page showed it and its bill has no lock row.
        Public Function UpdateBillCancelDetails(ByVal rccSlno As String, ByVal bmcSlno As String, ByVal rcnSl As String, ByVal rcnAmount As String,
                                                ByVal rcnPendingAmount As String, ByVal rcnExtraAmount As String, ByVal modules As String, ByVal reason As String) As Boolean
            Return ClassDbFunctions.Execute(
                "UPDATE ReceiptBill SET Rcn_Cancel = 'Y', Rcn_Cancelreason = @reason" &
                " WHERE Rcc_Slno = @rcc AND Rcn_Sl = @sl AND Modules = @modules AND ModuleSlno = @bmc AND Rcn_Cancel = 'N'" &
                " AND Rcn_Amount = @amount AND Rcn_Pendamt = @pending AND Rcn_Extamt = @extra" &
                " AND NOT EXISTS (SELECT 1 FROM BillLock WHERE Trc_Modules = @modules AND Trc_Moduleslno = @bmc)",
                New MySqlParameter("@reason", reason), New MySqlParameter("@rcc", CInt(rccSlno)), New MySqlParameter("@sl", CInt(rcnSl)),
                New MySqlParameter("@modules", modules), New MySqlParameter("@bmc", CInt(bmcSlno)), New MySqlParameter("@amount", CDec(rcnAmount)),
                New MySqlParameter("@pending", CDec(rcnPendingAmount)), New MySqlParameter("@extra", CDec(rcnExtraAmount))) = 1
        End Function

        ' Deletes the bill's lock rows; returns those left.
        Public Function DeleteBillDetails(ByVal modules As String, ByVal bmcSlno As String) As DataTable
            ClassDbFunctions.Execute("DELETE FROM BillLock WHERE Trc_Modules = @modules AND Trc_Moduleslno = @bmc",
                                     New MySqlParameter("@modules", modules), New MySqlParameter("@bmc", CInt(bmcSlno)))
            Return ClassDbFunctions.GetTable("SELECT * FROM BillLock WHERE Trc_Modules = @modules AND Trc_Moduleslno = @bmc",
                                             New MySqlParameter("@modules", modules), New MySqlParameter("@bmc", CInt(bmcSlno)))
        End Function

    End Class

End Namespace
