' Day(fecha) de Microsoft.VisualBasic: el enum Day de System.Windows.Forms lo tapa en las Imports del proyecto
Friend Module Module_Fecha
    Public Function Day(fecha As Date) As Integer
        Return DateAndTime.Day(fecha)
    End Function
End Module
