' The myRoutine command writes text to the active drawing's command prompt through the COM
' document.
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.ApplicationServices

Public Class ThisDrawing
    Public ReadOnly Property CurrentDocument() As Autodesk.AutoCAD.Interop.AcadDocument
        Get
            ' Looked up on each access, so it follows whichever document is active at call time.
            Return Application.DocumentManager.MdiActiveDocument.AcadDocument
        End Get
    End Property

    <Autodesk.AutoCAD.Runtime.CommandMethodAttribute("myRoutine")> _
    Public Sub MyRoutine()
        CurrentDocument.Utility.Prompt("MyRoutine working")

    End Sub
End Class
