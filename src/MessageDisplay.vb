''' <summary>
''' Announces its own lifetime with message boxes, at construction and at garbage-collector
''' finalization, and shows caller-supplied text on request.
''' </summary>
Friend Class MessageDisplay

    Public Sub New()
        MyBase.New()
        MsgBox("Class Initializing")
    End Sub
    Private Sub Class_Terminate()
        MsgBox("Class Terminating")
    End Sub
    Protected Overrides Sub Finalize()
        Class_Terminate()
        MyBase.Finalize()
    End Sub

    Public Sub ShowMessage(ByRef str As String)
        MsgBox(str)
    End Sub
End Class
