''' <summary>
''' Shows a report that the score list or the certificate has set up in RV.
''' </summary>
Public Class fReportViewer

End Class
