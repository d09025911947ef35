Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports ObnoVo

''' <summary>
''' Form1 is a large object for Mono's GC (over 8 KB of fields). Mono 6.8's minor collection skips
''' the last 512-byte card of such an object when it does not start on a card boundary, so a new
''' object held only by one of Form1's last fields was freed while in use (the crash in the GC after
''' Form1.inicio(True), whose ActualizarArbol stores a new category table in DtCategoriasTreeview).
''' </summary>
Public Class StabilityTests

    ''' <summary>A new table in the window's DtCategoriasTreeview, as ActualizarArbol leaves it; no other reference to it stays behind.</summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Private Shared Function TablaNueva(f As Form1) As WeakReference
        Dim tabla As New DataTable
        GetType(Form1).GetField("DtCategoriasTreeview", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, tabla)
        Return New WeakReference(tabla)
    End Function

    <Fact>
    Public Sub Form1_LaTablaDelArbolSobreviveAUnaRecoleccionMenor()
        ' Several windows at once, so that some of them start off a card boundary.
        Dim ventanas As Form1() = Enumerable.Range(0, 16).Select(Function(i) New Form1()).ToArray()
        Try
            Dim tablas As WeakReference() = ventanas.Select(Function(f) TablaNueva(f)).ToArray()
            GC.Collect(0)
            Assert.All(tablas, Sub(t) Assert.True(t.IsAlive))
        Finally
            ' A lost table leaves the field pointing at freed memory, which the next collection would follow.
            For Each f In ventanas
                GetType(Form1).GetField("DtCategoriasTreeview", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, Nothing)
                f.Dispose()
            Next
        End Try
    End Sub
End Class
