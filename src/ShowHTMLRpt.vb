''' <summary>
''' Report viewer: shows the HTML that a screen puts into WebBrowser1.
''' </summary>
Public Class ShowHTMLRpt
End Class
