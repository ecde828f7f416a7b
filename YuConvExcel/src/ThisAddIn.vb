' The add-in's entry class: the host creates it and hands it the Excel Application; Ribbon1 and
' sosko reach it through Globals.ThisAddIn.
Public Class ThisAddIn

    ' The one progress window that Ribbon1 shows, updates and hides.
    Friend sos As New sosko

End Class
