Imports Xunit.Abstractions
Imports Xunit.Sdk

''' <summary>
''' The test classes share the program's module tables and default forms, so they run in one order on
''' every machine: by name (xunit's own order follows a hash that differs from one checkout to another).
''' </summary>
Public Class OrdenDeClases
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(colecciones As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return colecciones.OrderBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function
End Class
