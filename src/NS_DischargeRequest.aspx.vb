' Declares the server controls the page markup exposes (text boxes, a checkbox with its label, two
' buttons, a script manager and an update-progress panel), plus per-page fields.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class NS_DischargeRequest
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' WithEvents lets Handles clauses in this partial class bind directly to each control's
    ''' events.
    ''' </summary>
    Protected WithEvents CallingPageDivs As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress
    Protected WithEvents divtitle As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtRecNo As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtRFDate As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents txtRTDate As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents chkWithbills As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
    Protected WithEvents lblwithbills As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btnSearch As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnSearchDummy As Global.System.Web.UI.HtmlControls.HtmlInputButton

    ''' <summary>
    ''' ASP.NET builds a new page object for each request, so each request gets a fresh GenFunction
    ''' instance.
    ''' </summary>
    Dim genfun As New GenFunction
    ''' <summary>
    ''' This resets to zero on every request, including postbacks.
    ''' </summary>
    Dim refcount As Integer = 0 'count for refund
    Public decimalCount As Decimal
End Class
