''' <summary>
''' Shows an HTML report that the caller puts into WebBrowser1.DocumentText.
''' </summary>
Public Class ShowHTMLRpt

End Class
