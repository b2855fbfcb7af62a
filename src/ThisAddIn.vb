''' <summary>
''' The add-in's start. Word creates it with its application, which every handler reads as
''' Globals.ThisAddIn.Application, and asks it for its ribbons.
''' </summary>
Public NotInheritable Class ThisAddIn
    Friend ReadOnly Application As Microsoft.Office.Interop.Word.Application

    Public Sub New(ByVal application As Microsoft.Office.Interop.Word.Application)
        Me.Application = application
        Globals.ThisAddIn = Me
        Globals.Factory = New Microsoft.Office.Tools.Ribbon.RibbonFactory()
        Globals.Ribbons = New ThisRibbonCollection(Globals.Factory)
    End Sub

    Public Function CreateRibbonObjects() As Microsoft.Office.Tools.Ribbon.RibbonBase()
        Return {New Ribbon1()}
    End Function
End Class

Friend NotInheritable Class Globals
    Friend Shared ThisAddIn As ThisAddIn
    Friend Shared Factory As Microsoft.Office.Tools.Ribbon.RibbonFactory
    Friend Shared Ribbons As ThisRibbonCollection
End Class
