' Stand-in for the Office/VSTO ribbon runtime: holds the tabs, groups and buttons that an add-in's
' ribbon declares, so that the stand-in Excel host (Host.vb) can show them and raise their events.
Namespace Microsoft.Office.Core

    Public Enum RibbonControlSize
        RibbonControlSizeRegular
        RibbonControlSizeLarge
    End Enum

End Namespace

Namespace Microsoft.Office.Tools.Ribbon

    Public Class RibbonControlEventArgs
        Inherits EventArgs
    End Class

    Public MustInherit Class RibbonComponent
        Inherits ComponentModel.Component

        Public Property Name As String
        Public Property Label As String

        ' The host lays the ribbon out when it shows it, so these only mark the designer's steps.
        Public Sub SuspendLayout()
        End Sub

        Public Sub ResumeLayout(ByVal performLayout As Boolean)
        End Sub

        Public Sub PerformLayout()
        End Sub
    End Class

    Public Class OfficeRibbon
        Inherits RibbonComponent

        Public Property RibbonType As String
        Public ReadOnly Property Tabs As New List(Of RibbonTab)

        Public Event Close As EventHandler

        Friend Sub RaiseClose()
            RaiseEvent Close(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RibbonTab
        Inherits RibbonComponent

        Public ReadOnly Property Groups As New List(Of RibbonGroup)
    End Class

    Public Class RibbonGroup
        Inherits RibbonComponent

        Public ReadOnly Property Items As New List(Of RibbonButton)
    End Class

    Public Class RibbonButton
        Inherits RibbonComponent

        Public Property ControlSize As Microsoft.Office.Core.RibbonControlSize
        Public Property Image As Image
        Public Property ShowImage As Boolean
        Public Property ScreenTip As String
        Public Property SuperTip As String

        Public Event Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs)

        Friend Sub PerformClick()
            RaiseEvent Click(Me, New RibbonControlEventArgs)
        End Sub
    End Class

    ''' <summary>
    ''' Gives the ribbons that the host has loaded; Loaded is filled when the host creates them.
    ''' </summary>
    Public Class RibbonReadOnlyCollection

        Friend Shared ReadOnly Loaded As New List(Of OfficeRibbon)

        Public Function GetRibbon(Of T As OfficeRibbon)() As T
            Return Loaded.OfType(Of T)().LastOrDefault()
        End Function
    End Class

End Namespace
