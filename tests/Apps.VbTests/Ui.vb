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

    Function Member(Of T)(target As Object, name As String) As T
        Return CType(target.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target), T)
    End Function

    ''' <summary>
    ''' Runs act; the common dialog it opens gets value in its property of that name and is
    ''' answered OK, as a user's pick and OK would.
    ''' </summary>
    Sub AnswerDialog(act As Action, [property] As String, value As Object)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each dialog As Form In Application.OpenForms
                        Dim owner As FieldInfo = dialog.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If owner IsNot Nothing AndAlso dialog.Visible Then
                            Dim common As Object = owner.GetValue(dialog)
                            common.GetType().GetProperty([property]).SetValue(common, value)
                            dialog.DialogResult = DialogResult.OK
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            act()
        End Using
    End Sub

End Module
