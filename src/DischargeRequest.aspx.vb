' Code-behind for a discharge request page that shows a paged batch grid. Paging rebinds the grid
' from data cached in ViewState and then recomputes the total and balance labels.
' CalculateSummaryAmount adds up the paid, reject, discount, write-off and extra boxes of each
' visible row into local totals.
#Region "Imports"

Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports DatamateFx40.Mediware.CAS.Core.BillingAdministration.Deductables
Imports System.Drawing
Imports DatamateFx40.Mediware.CAS.Core.Maintenance.Reports
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls


#End Region

Partial Class NS_DischargeRequest
    Inherits System.Web.UI.Page

#Region "PageEvents"

#Region "GridEvents"

    ''' <summary>
    ''' No database call happens here, so paging depends on ViewState "BindedData" already holding
    ''' the data source.
    ''' </summary>
    Protected Sub grdBatch_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs) Handles grdBatch.PageIndexChanging
        Try
            grdBatch.PageIndex = e.NewPageIndex
            grdBatch.DataSource = ViewState("BindedData")
            grdBatch.DataBind()
            ' Val reads leading numeric text and yields 0 otherwise; e.g. bill 300.5 plus extra
            ' 20.25 gives 320.75, rounded to hdn_decimal places with digit grouping off.
            txtTTotal.Value = FormatNumber(Val(lblTBill.Text) + Val(lblTExtra.Text), CInt(Val(hdn_decimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False)
            ' Must run after the total is set above. Balance is collected minus total, e.g. 500 -
            ' 320.75 = 179.25. Decimal places come from hdn_decimal.
            divLbl_TotalBalance.Text = FormatNumber(Val(divLbl_TotalColl.Text) - Val(txtTTotal.Value), CInt(Val(hdn_decimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False)
        Catch ex As Exception
            ' Logs the method name, message and raw URL, then shows a generic error dialog on the
            ' client.
            genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            genfun.RunScript(Me, "ShowError('Error','Failed to load data');", False)
        End Try
    End Sub

#End Region

#End Region

#Region "Variables"

#End Region

#Region "Methods"

    Public Sub CalculateSummaryAmount()
        Dim totalDiscount, totalExtra As Double
        Dim totalPaid As Double = 0
        Dim totalReject As Double = 0
        totalDiscount = 0
        Dim totalWriteOff As Double = 0
        totalExtra = 0
        Dim txtDiscount, txtExtra As TextBox
        Dim i As Integer
        Dim txtPaid, txtReject, txtWriteOff As TextBox
        Try
            With grdBatch
                ' GridView.Rows holds only the rows rendered on the current page, so other pages'
                ' values are not summed.
                For i = 0 To grdBatch.Rows.Count - 1
                    txtPaid = CType(grdBatch.Rows(i).FindControl("txtPaid"), TextBox)
                    txtReject = CType(grdBatch.Rows(i).FindControl("txtReject"), TextBox)
                    txtDiscount = CType(grdBatch.Rows(i).FindControl("txtDiscount"), TextBox)
                    txtWriteOff = CType(grdBatch.Rows(i).FindControl("txtWriteOff"), TextBox)
                    txtExtra = CType(grdBatch.Rows(i).FindControl("txtExtra"), TextBox)
                    ' Convert.ToDecimal throws on empty or non-numeric text, which ends the loop
                    ' at that row and falls into the empty Catch.
                    totalPaid += Convert.ToDecimal(txtPaid.Text)
                    totalReject += Convert.ToDecimal(txtReject.Text)
                    totalDiscount += Convert.ToDecimal(txtDiscount.Text)
                    totalWriteOff += Convert.ToDecimal(txtWriteOff.Text)
                    totalExtra += Convert.ToDecimal(txtExtra.Text)
                Next
            End With
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
