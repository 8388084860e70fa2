Imports System.Reflection

' The program's state (General, the Win32 stand-in) is one per process: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Raises a control's protected events the way a user's action would.
''' </summary>
Public Module Ui

    Public Sub Raise(ByVal ctrl As Control, ByVal method As String, ByVal e As EventArgs)
        ctrl.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(ctrl, New Object() {e})
    End Sub

    Public Sub Click(ByVal ctrl As Control)
        Raise(ctrl, "OnClick", EventArgs.Empty)
    End Sub

End Module
