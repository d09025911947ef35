Imports System.Reflection

''' <summary>What the test classes share: a form's handlers run as their events run them, and the undoing of what a test changed.</summary>
Friend Module Ayudas

    ''' <summary>
    ''' Runs the handler the form joins to an event: the sender is the control that raises it (the
    ''' form when none is given), the arguments EventArgs.Empty when none are given.
    ''' </summary>
    Sub Pulsar(formulario As Form, manejador As String, Optional control As Object = Nothing, Optional argumentos As EventArgs = Nothing)
        formulario.GetType().GetMethod(manejador, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(formulario, {If(control, formulario), If(argumentos, EventArgs.Empty)})
    End Sub

    ''' <summary>Runs each action that puts back what a test changed; one that fails does not stop the others.</summary>
    Sub Deshacer(acciones As IEnumerable(Of Action))
        For Each accion In acciones
            Try
                accion()
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Lets the SQL pool take back the connections of the ERP connectors earlier tests built. Each
    ''' test builds a new connector (by testERP or itself), whose slots stay open until the runtime
    ''' collects it; the pool (100 connections) reclaims them only then. The program builds one a
    ''' connection, the tests one a test, and tests run without a full collection between them used
    ''' the pool up.
    ''' </summary>
    Sub SoltarConectoresAnteriores()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
    End Sub
End Module
