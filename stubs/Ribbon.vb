' Stand-in for the VSTO ribbon runtime (Microsoft.Office.Tools.Ribbon) and Office's ribbon
' interfaces (Microsoft.Office.Core): only what the add-in's ribbon uses, plus PerformClick, with
' which the host (Office, here the example) fires a button's Click.
Namespace Microsoft.Office.Core
    Public Interface IRibbonExtensibility
        Function GetCustomUI(RibbonID As String) As String
    End Interface

    ''' <summary>The loaded ribbon that Office hands to a customUI's onLoad callback.</summary>
    Public Interface IRibbonUI
    End Interface
End Namespace

Namespace Microsoft.Office.Tools.Ribbon
    Public Delegate Sub RibbonControlEventHandler(sender As Object, e As RibbonControlEventArgs)

    Public Class RibbonControlEventArgs
        Inherits EventArgs
        Public ReadOnly Property Control As RibbonControl

        Public Sub New(control As RibbonControl)
            Me.Control = control
        End Sub
    End Class

    Public Class RibbonUIEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>Names and layout suspension, shared by ribbons and their controls.</summary>
    Public Class RibbonComponent
        Public Property Name As String
        ''' <summary>How many SuspendLayout calls are still open; the host draws nothing meanwhile.</summary>
        Public ReadOnly Property LayoutSuspended As Integer

        Public Sub SuspendLayout()
            _LayoutSuspended += 1
        End Sub

        Public Sub ResumeLayout(performLayout As Boolean)
            _LayoutSuspended -= 1
            If performLayout Then Me.PerformLayout()
        End Sub

        Public Sub PerformLayout()
            _LayoutSuspended = Math.Min(_LayoutSuspended, 0)
        End Sub
    End Class

    Public Class RibbonControl
        Inherits RibbonComponent
        Public Property Label As String
        Public Property KeyTip As String
        Public Property SuperTip As String
        Public Property Image As System.Drawing.Image
        Public Property ShowImage As Boolean
    End Class

    Public Class RibbonTab
        Inherits RibbonControl
        Public ReadOnly Property Groups As New List(Of RibbonGroup)
    End Class

    Public Class RibbonGroup
        Inherits RibbonControl
        Public ReadOnly Property Items As New List(Of RibbonControl)
    End Class

    Public Class RibbonMenu
        Inherits RibbonControl
        Public ReadOnly Property Items As New List(Of RibbonControl)
    End Class

    Public Class RibbonButton
        Inherits RibbonControl
        Public Event Click As RibbonControlEventHandler

        ''' <summary>What Office does when the user presses the button.</summary>
        Public Sub PerformClick()
            RaiseEvent Click(Me, New RibbonControlEventArgs(Me))
        End Sub
    End Class

    ''' <summary>Creates the controls, and keeps each ribbon made with it.</summary>
    Public Class RibbonFactory
        Friend ReadOnly Ribbons As New List(Of RibbonBase)

        Public Function CreateRibbonTab() As RibbonTab
            Return New RibbonTab()
        End Function

        Public Function CreateRibbonGroup() As RibbonGroup
            Return New RibbonGroup()
        End Function

        Public Function CreateRibbonButton() As RibbonButton
            Return New RibbonButton()
        End Function

        Public Function CreateRibbonMenu() As RibbonMenu
            Return New RibbonMenu()
        End Function
    End Class

    Public Class RibbonBase
        Inherits RibbonComponent
        Public ReadOnly Property Factory As RibbonFactory
        Public Property RibbonType As String
        Public ReadOnly Property Tabs As New List(Of RibbonTab)

        Public Sub New(factory As RibbonFactory)
            Me.Factory = factory
            factory.Ribbons.Add(Me)
        End Sub
    End Class

    Public Class RibbonCollectionBase
        Private ReadOnly Factory As RibbonFactory

        Public Sub New(factory As RibbonFactory)
            Me.Factory = factory
        End Sub

        ''' <summary>The ribbon of type T made with this collection's factory.</summary>
        Public Function GetRibbon(Of T As RibbonBase)() As T
            Return Factory.Ribbons.OfType(Of T)().FirstOrDefault()
        End Function
    End Class
End Namespace
