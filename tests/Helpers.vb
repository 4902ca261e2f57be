Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Reaches frmMain's private members as its own events do, and waits for End events.</summary>
Module Helpers

    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, Hidden).Invoke(target, args)
    End Function

    Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, Hidden).GetValue(target)
    End Function

    ''' <summary>Runs start, which makes handler raise once on any thread, and returns its value.</summary>
    Function WaitFor(Of T)(ByVal start As Action(Of Action(Of T))) As T
        Dim result As T
        Using done As New ManualResetEventSlim
            start(Sub(value)
                      result = value
                      done.Set()
                  End Sub)
            Assert.True(done.Wait(30000), "no End event within 30 s")
        End Using
        Return result
    End Function

End Module
