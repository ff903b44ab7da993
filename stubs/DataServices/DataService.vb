' Stand-in for the data service framework (System.Data.Services). Mono ships that assembly only as
' an empty shell and no package registry serves the real one, so this small replacement does the
' work that WebDataService1 needs: it answers the Atom requests of System.Data.Services.Client over
' the Entity Framework ObjectContext T. Sets, types, keys and relationships come from the model's
' metadata. The web host reaches it as an IHttpHandler.

Namespace System.Data.Services

    ''' <summary>What a client may do with an entity set.</summary>
    <Flags()>
    Public Enum EntitySetRights
        None = 0
        ReadSingle = 1
        ReadMultiple = 2
        WriteAppend = 4
        WriteReplace = 8
        WriteDelete = 16
        WriteMerge = 32
        AllRead = 3
        AllWrite = 60
        All = 63
    End Enum

    ''' <summary>Handed to the service class's InitializeService.</summary>
    Public Interface IDataServiceConfiguration
        Sub SetEntitySetAccessRule(name As String, rights As EntitySetRights)
    End Interface

    Friend Class DataServiceConfiguration
        Implements IDataServiceConfiguration

        Private ReadOnly rules As New Dictionary(Of String, EntitySetRights)

        Public Sub SetEntitySetAccessRule(name As String, rights As EntitySetRights) Implements IDataServiceConfiguration.SetEntitySetAccessRule
            rules(name) = rights
        End Sub

        ''' <summary>The rights set for the named set, else those set for "*".</summary>
        Friend Function RightsOf(setName As String) As EntitySetRights
            Dim rights As EntitySetRights
            If rules.TryGetValue(setName, rights) OrElse rules.TryGetValue("*", rights) Then Return rights
            Return EntitySetRights.None
        End Function
    End Class

    ''' <summary>A failure that is answered with its own status code.</summary>
    Friend Class DataServiceException
        Inherits Exception

        Friend ReadOnly StatusCode As Integer

        Friend Sub New(statusCode As Integer, message As String)
            MyBase.New(message)
            Me.StatusCode = statusCode
        End Sub
    End Class

    ''' <summary>
    ''' Serves the entity sets of T over HTTP: GET, POST, MERGE, PUT and DELETE of entities, GET of
    ''' navigation properties and DELETE of links, in the Atom format.
    ''' </summary>
    Public Class DataService(Of T)
        Implements IHttpHandler

        Private Shared ReadOnly configurations As New Dictionary(Of Type, DataServiceConfiguration)

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return False
            End Get
        End Property

        ''' <summary>Calls the service class's InitializeService once, and keeps what it set.</summary>
        Private Function Configuration() As DataServiceConfiguration
            SyncLock configurations
                Dim config As DataServiceConfiguration = Nothing
                If Not configurations.TryGetValue(Me.GetType(), config) Then
                    config = New DataServiceConfiguration()
                    Dim init = Me.GetType().GetMethod("InitializeService", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.FlattenHierarchy)
                    If init IsNot Nothing Then init.Invoke(Nothing, New Object() {config})
                    configurations(Me.GetType()) = config
                End If
                Return config
            End SyncLock
        End Function

        Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim request = context.Request
            Dim serviceRoot = request.Url.GetLeftPart(UriPartial.Authority) & request.FilePath & "/"
            Dim answer As DataServiceResponse
            Try
                Dim body As XDocument = Nothing
                If request.ContentLength > 0 Then body = XDocument.Load(request.InputStream)
                Using objectContext = CType(Activator.CreateInstance(GetType(T)), ObjectContext)
                    Dim processor As New DataServiceRequest(objectContext, Configuration(), serviceRoot)
                    answer = processor.Process(request.HttpMethod, Uri.UnescapeDataString(request.PathInfo), body)
                End Using
            Catch ex As Exception
                answer = DataServiceResponse.ForError(ex)
            End Try
            answer.WriteTo(context.Response)
        End Sub
    End Class

End Namespace
