Imports System.Data.Services
Imports System.Data.Services.Common
Imports System.Linq

Public Class WebDataService1
    Inherits DataService(Of NorthwindEntities)

    ' This method is called only once to initialize service-wide policies.
    Public Shared Sub InitializeService(ByVal config As IDataServiceConfiguration)
        ' Every set may be read; only Products, which the client page inserts, edits and deletes,
        ' may be written.
        config.SetEntitySetAccessRule("*", EntitySetRights.AllRead)
        config.SetEntitySetAccessRule("Products", EntitySetRights.All)
    End Sub

End Class
