Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' What every transfer object of the hospital carries: the hospital (multi-hospital code), the
    ''' user and the counter.
    ''' </summary>
    Public Class DTO
        Public Property MultiHospitalCode As String = ""
        Public Property UserCode As String = ""
        Public Property CounterCode As String = ""
    End Class

    ''' <summary>
    ''' Lookup criteria; the hospital lookups take no filter yet.
    ''' </summary>
    Public Class Criteria
    End Class

    ''' <summary>
    ''' A receipt (collection) master or a refund against one: payment modes and their details.
    ''' </summary>
    Public Class CollectionDTO
        Inherits DTO
        ''' <summary>
        ''' Holds the receipt's SQLite row id as text: StoreReceipt sets it, InsertReceiptMaster
        ''' empties it on failure, and the refund and detail inserts convert it with CLng, so it
        ''' must be numeric by then.
        ''' </summary>
        Public Property RecieptSlno As String = ""
        Public Property RecieptNo As String = ""
        ''' <summary>
        ''' Stored in full as yyyy-MM-dd HH:mm:ss; a value left at its default is stored as that
        ''' text, not as NULL.
        ''' </summary>
        Public Property receiptDate As Date
        Public Property CustomerCode As String = ""
        Public Property FinYear As String = ""
        ''' <summary>
        ''' The five payment modes; GetRecieptDetails adds them up as the receipt's Amount.
        ''' </summary>
        Public Property Cash As Decimal
        Public Property Cheque As Decimal
        Public Property DD As Decimal
        Public Property CreditCard As Decimal
        Public Property NEFTTransfer As Decimal
        Public Property ChequeOrDdNo As String = ""
        ''' <summary>
        ''' Left at its default, it is stored as NULL, as NeftDate is.
        ''' </summary>
        Public Property ChequeOrDdDate As Date
        Public Property AccountNo As String = ""
        Public Property Bank As String = ""
        Public Property CreditCardName As String = ""
        Public Property creditCardswipe_code As String = ""
        Public Property HospitalBank As String = ""
        Public Property Bp_code As String = ""
        Public Property ins_Banktranstype As String = ""
        Public Property NeftDate As Date
        Public Property NeftRefNo As String = ""
        Public Property NeftBank As String = ""
        Public Property DiscountAuthority As String = ""
        Public Property DicountCategory As String = ""
        Public Property Discount As Decimal
        Public Property DisputAmount As Decimal
        Public Property PendingAmt As Decimal
        Public Property RefundRemarks As String = ""
        Public Property PatientNo As String = ""
    End Class

    ''' <summary>
    ''' One bill settled by a receipt: what was paid, discounted, written off, rejected or extra.
    ''' </summary>
    Public Class ReceiptDetailsDto
        Inherits DTO
        Public Property RecieptSlno As String = ""
        Public Property ReciepNo As String = ""
        Public Property RecieptDate As Date
        ''' <summary>
        ''' Stored as given; receiptorder returns the next free value for a receipt.
        ''' </summary>
        Public Property Order As Integer
        Public Property Modules As String = ""
        Public Property BillSLNO As String = ""
        Public Property BillNo As String = ""
        Public Property BillDate As Date
        Public Property IPNo As String = ""
        Public Property ClaimNo As String = ""
        Public Property Oucode As String = ""
        Public Property PatientNo As String = ""
        Public Property PatientName As String = ""
        Public Property PtNo As String = ""
        ''' <summary>
        ''' The paid part: BillsOf subtracts it, with Discount, WriteOff and RejectedAmount, from
        ''' the bill's net amount; TDSAmount and ExtraAmount are not subtracted.
        ''' </summary>
        Public Property NetAmount As Decimal
        Public Property TDSAmount As Decimal
        Public Property TDSPerc As Decimal
        Public Property Discount As Decimal
        Public Property WriteOff As Decimal
        Public Property RejectedAmount As Decimal
        Public Property ExtraAmount As Decimal
        Public Property Remarks As String = ""
        ''' <summary>
        ''' Only detail rows stored with "N" count against a bill's due amount.
        ''' </summary>
        Public Property CancelStatus As String = "N"
        Public Property EnterDate As Date
    End Class

    Public Class InsuranceDto
        ''' <summary>
        ''' Created with the object, so a detail can be added at once, as InsertRecieptDetails does.
        ''' </summary>
        Public Property ReceiptItemsList As New List(Of ReceiptDetailsDto)
    End Class

    Public Class HospitalDto
        ''' <summary>
        ''' The count of zeros FormatDecimal puts after the decimal point.
        ''' </summary>
        Public Property HospitalDecimal As Integer
    End Class

    Public Class IndentHospitalSettingsDto
        Public Property FinYearStartingMonth As Integer
    End Class

End Namespace
