Imports System.Windows.Forms
Imports Microsoft.VisualStudio.TestTools.UnitTesting

<TestClass>
Public Class CommandTests
    <TestMethod>
    Public Sub MyRoutinePrints()
        Dim prompt As New IO.StringWriter
        Console.SetOut(prompt)
        ' Main loads the named assembly and invokes each method whose CommandMethod global name
        ' matches, so its prompt text lands in the captured writer.
        Autodesk.AutoCAD.ApplicationServices.Application.Main({"Project1.dll", "myRoutine"})
        ' Trim drops the line break that Console.WriteLine appends.
        Assert.AreEqual("MyRoutine working", prompt.ToString().Trim())
    End Sub

    <TestMethod>
    Public Sub StartHereShowsThreeBoxes()
        ' Add returns True only for a form not seen before, so the timer closes each box once and
        ' the count holds distinct boxes.
        Dim boxes As New HashSet(Of Form)
        ' Closes each new box, on any thread.
        Using New Threading.Timer(Sub() Array.ForEach(Application.OpenForms.Cast(Of Form).Where(AddressOf boxes.Add).ToArray(), Sub(box) box.Invoke(New Action(AddressOf box.Close))), Nothing, 0, 99)
            Autodesk.AutoCAD.ApplicationServices.Application.Main({"Project1.dll", "startHere"})
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Using
        Assert.AreEqual(3, boxes.Count)
    End Sub
End Class
