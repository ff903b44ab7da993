Imports System.Data.Services
Imports System.Data.Services.Common
Imports System.Linq

Public Class WebDataService1
    Inherits DataService(Of NorthwindEntities)

    ' This method is called only once to initialize service-wide policies.
    Public Shared Sub InitializeService(ByVal config As IDataServiceConfiguration)
        config.SetEntitySetAccessRule("*", EntitySetRights.All)
    End Sub

End Class
