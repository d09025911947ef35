Imports System.Reflection

''' <summary>The form's own handlers, run as their events run them.</summary>
Friend Module Manejadores

    ''' <summary>
    ''' Runs the handler the form joins to an event: the sender is the control that raises it (the
    ''' form when none is given), the arguments EventArgs.Empty when none are given.
    ''' </summary>
    Sub Pulsar(formulario As Form, manejador As String, Optional control As Object = Nothing, Optional argumentos As EventArgs = Nothing)
        formulario.GetType().GetMethod(manejador, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(formulario, {If(control, formulario), If(argumentos, EventArgs.Empty)})
    End Sub
End Module
