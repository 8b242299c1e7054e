Imports System.Web.UI

''' <summary>
''' Where a page sends a request that cannot go on, such as one whose session has expired: it shows
''' the Message that it is given.
''' </summary>
Public Class ErrorForm
    Inherits Page

    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        writer.Write("<!DOCTYPE html>" & vbCrLf & "<html><head><title>Error</title></head><body><div id=""divMessage"">" & HttpUtility.HtmlEncode(Request("Message")) & "</div></body></html>")
    End Sub

End Class
