Imports System.Globalization

''' <summary>Rows that a test adds, as the hospital's other programs would have written them.</summary>
Public Module Data

    ''' <summary>A day counted from today, as the database keeps dates.</summary>
    Public Function Day(ByVal offset As Integer) As String
        Return Date.Today.AddDays(offset).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A day counted from today, as the page shows dates.</summary>
    Public Function Shown(ByVal offset As Integer, Optional ByVal months As Integer = 0) As String
        Return Date.Today.AddMonths(months).AddDays(offset).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    Public Sub AddCustomer(ByVal site As Site, ByVal code As String, ByVal name As String, Optional ByVal creditDays As Integer = 0)
        site.Sql("INSERT INTO CUSTOMER (CU_CODE, CUC_NAME, CUN_CRDAYS, CUN_TDSPER) VALUES (@p0, @p1, @p2, 10)", code, name, creditDays)
    End Sub

    ''' <summary>A receipt of cash from the customer, dated some days from today; returns its serial.</summary>
    Public Function AddReceipt(ByVal site As Site, ByVal receiptNo As String, ByVal customer As String, ByVal hospital As String, ByVal amount As Decimal,
                               Optional ByVal dayOffset As Integer = -5, Optional ByVal withDetails As String = "N", Optional ByVal cancelled As String = "N") As Long
        Return CLng(site.Sql("INSERT INTO RECEIPT (RC_NO, RCD_DATE, MH_CODE, CU_CODE, RCN_CASH, RCC_WITHDETAILS, RCC_CANCEL) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6);
                              SELECT last_insert_rowid()", receiptNo, Day(dayOffset) & " 10:00:00", hospital, customer, amount, withDetails, cancelled))
    End Function

    Public Sub AddBill(ByVal site As Site, ByVal billModule As String, ByVal billNo As String, ByVal dayOffset As Integer, ByVal amount As Decimal, ByVal customer As String,
                       ByVal hospital As String, Optional ByVal patientNo As String = "", Optional ByVal patientName As String = "", Optional ByVal claimNo As String = "",
                       Optional ByVal verified As String = "N", Optional ByVal batchNo As String = "")
        site.Sql("INSERT INTO BILL (Module, OPC_SLNO, OPNO, OPDATE, CN_CODE, PTNO, PATIENTNAME, INSURANCECLAIM, NETAMOUNT, CU_CODE, MH_CODE, BLC_VERIFIED, BLC_BATCHNO)
                  VALUES (@p0, @p1, @p1, @p2, 'CN1', @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)",
                 billModule, billNo, Day(dayOffset), patientNo, patientName, claimNo, amount, customer, hospital, verified, batchNo)
    End Sub

    ''' <summary>What an earlier save took of a bill on a receipt.</summary>
    Public Sub AddSettled(ByVal site As Site, ByVal receiptSlno As Long, ByVal billModule As String, ByVal billNo As String, ByVal paid As Decimal)
        site.Sql("INSERT INTO RECEIPTDETAIL (RC_SLNO, RC_NO, RDN_ORDER, Module, OPC_SLNO, RDN_NETAMOUNT) VALUES (@p0, '', 1, @p1, @p2, @p3)", receiptSlno, billModule, billNo, paid)
    End Sub

End Module
