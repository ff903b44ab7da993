' Stand-in for the data service framework (System.Data.Services): the part that reads a request's
' path and does its work over the ObjectContext. See DataService.vb.

Namespace System.Data.Services

    Friend Class DataServiceRequest

        Private ReadOnly objectContext As ObjectContext
        Private ReadOnly config As DataServiceConfiguration
        Private ReadOnly atom As AtomFormat
        Private ReadOnly container As EntityContainer

        Friend Sub New(objectContext As ObjectContext, config As DataServiceConfiguration, serviceRoot As String)
            Me.objectContext = objectContext
            Me.config = config
            objectContext.MetadataWorkspace.LoadFromAssembly(objectContext.GetType().Assembly)
            container = objectContext.MetadataWorkspace.GetEntityContainer(objectContext.DefaultContainerName, DataSpace.CSpace)
            atom = New AtomFormat(objectContext.MetadataWorkspace, serviceRoot)
        End Sub

        ''' <summary>
        ''' This stub receives only the method, the path and the body, so it applies no query
        ''' options. WCF Data Services also honours options such as $filter, $top and $orderby.
        ''' </summary>
        Friend Function Process(method As String, path As String, body As XDocument) As DataServiceResponse
            Dim segments = path.Trim("/"c).Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
            If segments.Length = 0 Then
                If method <> "GET" Then Throw New DataServiceException(405, "The service root accepts only GET.")
                Dim readable = container.BaseEntitySets.OfType(Of EntitySet)().Where(Function(s) (config.RightsOf(s.Name) And EntitySetRights.AllRead) <> 0)
                Return DataServiceResponse.Xml(200, atom.ServiceDocument(readable.Select(Function(s) s.Name)))
            End If
            If segments.Length > 3 OrElse (segments.Length = 3 AndAlso segments(1) <> "$links") Then
                Throw New DataServiceException(400, "The request URI '" & path & "' is not supported.")
            End If

            Dim keyText As String = Nothing
            ' A first segment such as $metadata is looked up as an entity set here, so it gets
            ' 404. WCF Data Services answers $metadata with the model's CSDL document.
            Dim entitySet = FindSet(segments(0), keyText)

            If segments.Length = 1 AndAlso keyText Is Nothing Then
                Select Case method
                    Case "GET"
                        Demand(entitySet, EntitySetRights.ReadMultiple)
                        Return DataServiceResponse.Feed(atom.Feed(entitySet, QuerySet(entitySet)))
                    Case "POST"
                        Demand(entitySet, EntitySetRights.WriteAppend)
                        Return Insert(entitySet, body)
                End Select
                Throw New DataServiceException(405, "The method " & method & " is not allowed on an entity set.")
            End If

            If keyText Is Nothing Then Throw New DataServiceException(400, "The segment '" & segments(0) & "' must name one entity.")
            Dim entity = FindEntity(entitySet, keyText, segments(0))

            If segments.Length = 1 Then
                Select Case method
                    Case "GET"
                        Demand(entitySet, EntitySetRights.ReadSingle)
                        Return DataServiceResponse.Entry(200, atom.Entry(entitySet, entity), Nothing)
                    Case "MERGE", "PUT"
                        Demand(entitySet, If(method = "PUT", EntitySetRights.WriteReplace, EntitySetRights.WriteMerge))
                        atom.ReadProperties(RequireEntry(body), entitySet.ElementType, entity, False, method = "PUT")
                        objectContext.SaveChanges()
                        Return DataServiceResponse.NoContent()
                    Case "DELETE"
                        Demand(entitySet, EntitySetRights.WriteDelete)
                        objectContext.DeleteObject(entity)
                        objectContext.SaveChanges()
                        Return DataServiceResponse.NoContent()
                End Select
                Throw New DataServiceException(405, "The method " & method & " is not allowed on an entity.")
            End If

            Demand(entitySet, EntitySetRights.ReadSingle)
            If segments.Length = 2 Then
                If method <> "GET" Then Throw New DataServiceException(405, "A navigation property accepts only GET.")
                Dim navName = segments(1)
                If navName.EndsWith("()") Then navName = navName.Substring(0, navName.Length - 2)
                Dim navigation = FindNavigation(entitySet, navName)
                Dim related = LoadRelated(entity, navigation)
                Dim targetSet = TargetSetOf(entitySet, navigation)
                Dim items = Enumerate(related)
                If navigation.ToEndMember.RelationshipMultiplicity = RelationshipMultiplicity.Many Then
                    Demand(targetSet, EntitySetRights.ReadMultiple)
                    Return DataServiceResponse.Feed(atom.Feed(targetSet, items, segments(0) & "/" & navName))
                End If
                Demand(targetSet, EntitySetRights.ReadSingle)
                If items.Count = 0 Then Throw New DataServiceException(404, "Resource not found for the segment '" & navName & "'.")
                Return DataServiceResponse.Entry(200, atom.Entry(targetSet, items(0)), Nothing)
            End If

            ' DELETE Set(key)/$links/Nav(key): removes one link.
            If method <> "DELETE" Then Throw New DataServiceException(405, "Links accept only DELETE here.")
            Demand(entitySet, EntitySetRights.WriteMerge)
            Dim linkKey As String = Nothing
            Dim linkName = SplitKey(segments(2), linkKey)
            If linkKey Is Nothing Then Throw New DataServiceException(400, "The segment '" & segments(2) & "' must name one entity.")
            Dim linkNavigation = FindNavigation(entitySet, linkName)
            Dim relatedEnd = LoadRelated(entity, linkNavigation)
            Dim linkSet = TargetSetOf(entitySet, linkNavigation)
            Dim target = FindEntity(linkSet, linkKey, segments(2))
            If Not Enumerate(relatedEnd).Contains(target) Then
                Throw New DataServiceException(404, "Resource not found for the segment '" & segments(2) & "'.")
            End If
            objectContext.ObjectStateManager.ChangeRelationshipState(entity, target, linkName, EntityState.Deleted)
            objectContext.SaveChanges()
            Return DataServiceResponse.NoContent()
        End Function

        Private Function Insert(entitySet As EntitySet, body As XDocument) As DataServiceResponse
            Dim clrType = atom.ClrTypeOf(entitySet.ElementType)
            Dim entity = Activator.CreateInstance(clrType)
            atom.ReadProperties(RequireEntry(body), entitySet.ElementType, entity, True, False)
            objectContext.AddObject(entitySet.Name, entity)
            objectContext.SaveChanges()
            Return DataServiceResponse.Entry(201, atom.Entry(entitySet, entity), atom.EditLink(entitySet, entity, True))
        End Function

        Private Shared Function RequireEntry(body As XDocument) As XElement
            If body Is Nothing Then Throw New DataServiceException(400, "The request has no entry.")
            Return body.Root
        End Function

        ''' <summary>The set a segment such as Products or Products(1) names; keyText gets what stands in the parentheses.</summary>
        Private Function FindSet(segment As String, ByRef keyText As String) As EntitySet
            Dim name = SplitKey(segment, keyText)
            If keyText = "" Then keyText = Nothing
            Dim entitySet As EntitySet = Nothing
            If Not container.TryGetEntitySetByName(name, False, entitySet) OrElse config.RightsOf(entitySet.Name) = EntitySetRights.None Then
                Throw New DataServiceException(404, "Resource not found for the segment '" & name & "'.")
            End If
            Return entitySet
        End Function

        Private Shared Function SplitKey(segment As String, ByRef keyText As String) As String
            Dim open = segment.IndexOf("("c)
            If open < 0 Then
                keyText = Nothing
                Return segment
            End If
            If Not segment.EndsWith(")") Then Throw New DataServiceException(400, "Bad Request - Error in query syntax: '" & segment & "'.")
            keyText = segment.Substring(open + 1, segment.Length - open - 2)
            Return segment.Substring(0, open)
        End Function

        Private Sub Demand(entitySet As EntitySet, rights As EntitySetRights)
            If (config.RightsOf(entitySet.Name) And rights) <> rights Then
                Throw New DataServiceException(403, "Forbidden: the entity set '" & entitySet.Name & "' does not allow this request.")
            End If
        End Sub

        ''' <summary>All entities of a set, through CreateObjectSet of the set's class.</summary>
        Private Function QuerySet(entitySet As EntitySet) As IList(Of Object)
            Dim createObjectSet = GetType(ObjectContext).GetMethods().First(Function(m) m.Name = "CreateObjectSet" AndAlso m.GetParameters().Length = 1)
            Dim query = createObjectSet.MakeGenericMethod(atom.ClrTypeOf(entitySet.ElementType)).Invoke(objectContext, New Object() {entitySet.Name})
            Return CType(query, IEnumerable).Cast(Of Object)().ToList()
        End Function

        Private Function FindEntity(entitySet As EntitySet, keyText As String, segment As String) As Object
            Dim key = New EntityKey(container.Name & "." & entitySet.Name, atom.ParseKey(entitySet.ElementType, keyText))
            Dim entity As Object = Nothing
            If Not objectContext.TryGetObjectByKey(key, entity) Then
                Throw New DataServiceException(404, "Resource not found for the segment '" & segment & "'.")
            End If
            Return entity
        End Function

        Private Shared Function FindNavigation(entitySet As EntitySet, name As String) As NavigationProperty
            Dim navigation As NavigationProperty = Nothing
            If Not entitySet.ElementType.NavigationProperties.TryGetValue(name, False, navigation) Then
                Throw New DataServiceException(404, "Resource not found for the segment '" & name & "'.")
            End If
            Return navigation
        End Function

        Private Shared Function LoadRelated(entity As Object, navigation As NavigationProperty) As IRelatedEnd
            Dim manager = CType(entity, IEntityWithRelationships).RelationshipManager
            Dim relatedEnd = manager.GetRelatedEnd(navigation.RelationshipType.FullName, navigation.ToEndMember.Name)
            relatedEnd.Load()
            Return relatedEnd
        End Function

        Private Function TargetSetOf(entitySet As EntitySet, navigation As NavigationProperty) As EntitySet
            Dim associationSet = container.BaseEntitySets.OfType(Of AssociationSet)().First(
                Function(s) s.ElementType Is navigation.RelationshipType AndAlso s.AssociationSetEnds(navigation.FromEndMember.Name).EntitySet Is entitySet)
            Return associationSet.AssociationSetEnds(navigation.ToEndMember.Name).EntitySet
        End Function

        Private Shared Function Enumerate(relatedEnd As IRelatedEnd) As IList(Of Object)
            Dim items As New List(Of Object)
            Dim enumerator = relatedEnd.GetEnumerator()
            While enumerator.MoveNext()
                items.Add(enumerator.Current)
            End While
            Return items
        End Function

    End Class

End Namespace
