' A stand-in for AutoCAD.
Namespace Runtime
    Public Class CommandMethodAttribute
        Inherits Attribute
        Public ReadOnly GlobalName As String
        Public Sub New(globalName As String)
            Me.GlobalName = globalName
        End Sub
    End Class
End Namespace

Namespace Interop
    Public Class AcadDocument
        Public ReadOnly Utility As New AcadUtility
    End Class
    Public Class AcadUtility
        ''' <summary>
        ''' Prompt writes the text to the console in this stub, unlike AutoCAD, which shows it on
        ''' the command line.
        ''' </summary>
        Public Sub Prompt(text As String)
            Console.WriteLine(text)
        End Sub
    End Class
End Namespace

Namespace ApplicationServices
    Public Class Document
        Public ReadOnly AcadDocument As New Interop.AcadDocument
    End Class
    Public Class DocumentCollection
        Public ReadOnly MdiActiveDocument As New Document
    End Class
    Public Class Application
        Public Shared ReadOnly DocumentManager As New DocumentCollection
        Public Shared Sub Main(args As String())
            For Each m In Reflection.Assembly.LoadFrom(args(0)).GetTypes().SelectMany(Function(t) t.GetMethods())
                Dim c As Object = Attribute.GetCustomAttribute(m, GetType(Runtime.CommandMethodAttribute))
                If c?.GlobalName = args(1) Then m.Invoke(If(m.IsStatic, Nothing, Activator.CreateInstance(m.DeclaringType)), Nothing)
            Next
        End Sub
    End Class
End Namespace
