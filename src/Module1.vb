''' <summary>
''' The startHere command creates a MessageDisplay and shows a message through a late-bound call.
''' </summary>
Public Module Module1
    <Autodesk.AutoCAD.Runtime.CommandMethodAttribute("startHere")> _
    Public Sub StartHere()
        Dim display As Object = New MessageDisplay
        display.ShowMessage("Module working")
    End Sub
End Module
