Imports System.Drawing
Imports Xunit

Public Class ImageStoreTests

    ' A caller takes an image by its property and by name through the ResourceManager.
    <Fact>
    Public Sub CallerTakesImagesByPropertyAndByName()
        Dim cancel As Bitmap = Global.My.Resources.Resources.Cancel_16x
        Assert.Equal(New Size(16, 16), cancel.Size)

        Dim byName = TryCast(Global.My.Resources.Resources.ResourceManager.GetObject("ViewSnapshots_16x"), Bitmap)
        Assert.NotNull(byName)
        Assert.Equal(16, byName.Width)
    End Sub

End Class
