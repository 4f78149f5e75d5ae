<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Finds a form's controls by name and raises the events a user's mouse would.</summary>
Module Ui

    Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    Sub Raise(target As Object, handler As String, e As EventArgs)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(target, New Object() {e})
    End Sub

    Sub MouseMove(target As Control)
        Raise(target, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
    End Sub

End Module
