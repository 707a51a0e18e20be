Namespace My

    ''' <summary>
    ''' Mono's grid text cell begins editing on any letter key message, Ctrl+V's key down and key up
    ''' included, and hands the key to its text box before KeyDown is raised, so the paste grids'
    ''' KeyDown handlers never paste there. This filter raises KeyDown for Ctrl+V on a grid that is
    ''' not editing, as Windows Forms does, and keeps its key down and key up from the grid.
    ''' </summary>
    Partial Friend Class MyApplication
        Implements IMessageFilter

        Private pasting As Boolean

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            System.Windows.Forms.Application.AddMessageFilter(Me)
        End Sub

        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Dim grid = TryCast(Control.FromHandle(m.HWnd), DataGridView)
            If m.Msg = &H101 AndAlso CInt(m.WParam) = Keys.V AndAlso pasting Then pasting = False : Return True
            If m.Msg <> &H100 OrElse CInt(m.WParam) <> Keys.V OrElse Control.ModifierKeys <> Keys.Control OrElse grid Is Nothing OrElse grid.IsCurrentCellInEditMode Then Return False
            pasting = True
            grid.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New KeyEventArgs(Keys.Control Or Keys.V)})
            Return True
        End Function
    End Class
End Namespace
