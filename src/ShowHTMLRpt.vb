''' <summary>
''' Shows an HTML report that its caller puts into WebBrowser1.DocumentText.
''' </summary>
Public Class ShowHTMLRpt
End Class
