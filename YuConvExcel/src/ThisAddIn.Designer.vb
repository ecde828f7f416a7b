Partial Public NotInheritable Class ThisAddIn
    Inherits Microsoft.Office.Tools.AddIn

    Friend Application As Microsoft.Office.Interop.Excel.Application

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Initialize(ByVal application As Microsoft.Office.Interop.Excel.Application)
        Me.Application = application
        Globals.ThisAddIn = Me
    End Sub

End Class

<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend NotInheritable Partial Class Globals

    Private Sub New()
    End Sub

    Private Shared _ThisAddIn As ThisAddIn

    Friend Shared Property ThisAddIn() As ThisAddIn
        Get
            Return _ThisAddIn
        End Get
        Set(ByVal value As ThisAddIn)
            _ThisAddIn = value
        End Set
    End Property
End Class
