''' <summary>Runs a form's own event handler by name, as its control's event would.</summary>
Friend Module Formas
    Friend Sub Nospiest(ByVal Forma As Form, ByVal Apstradatajs As String)
        Forma.GetType().GetMethod(Apstradatajs, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(Forma, {Forma, EventArgs.Empty})
    End Sub
End Module
