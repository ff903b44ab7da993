' Stand-in for the data service framework (System.Data.Services): the Atom format, the key syntax
' and the answers, as System.Data.Services.Client reads and writes them. See DataService.vb.

Namespace System.Data.Services

    Friend Class AtomFormat

        Friend Shared ReadOnly AtomNs As XNamespace = "http://www.w3.org/2005/Atom"
        Friend Shared ReadOnly AppNs As XNamespace = "http://www.w3.org/2007/app"
        Friend Shared ReadOnly DataNs As XNamespace = "http://schemas.microsoft.com/ado/2007/08/dataservices"
        Friend Shared ReadOnly MetadataNs As XNamespace = "http://schemas.microsoft.com/ado/2007/08/dataservices/metadata"
        Private Const SchemeUri As String = "http://schemas.microsoft.com/ado/2007/08/dataservices/scheme"
        Private Const RelatedUri As String = "http://schemas.microsoft.com/ado/2007/08/dataservices/related/"

        Private ReadOnly workspace As MetadataWorkspace
        Private ReadOnly serviceRoot As String

        Friend Sub New(workspace As MetadataWorkspace, serviceRoot As String)
            Me.workspace = workspace
            Me.serviceRoot = serviceRoot
        End Sub

        Friend Function ClrTypeOf(entityType As EntityType) As Type
            Dim objectItems = CType(workspace.GetItemCollection(DataSpace.OSpace), ObjectItemCollection)
            Return objectItems.GetClrType(workspace.GetObjectSpaceType(entityType))
        End Function

        Friend Function ServiceDocument(setNames As IEnumerable(Of String)) As XElement
            Return New XElement(AppNs + "service",
                New XAttribute(XNamespace.Xml + "base", serviceRoot),
                New XAttribute(XNamespace.Xmlns + "atom", AtomNs),
                New XAttribute("xmlns", AppNs),
                New XElement(AppNs + "workspace",
                    New XElement(AtomNs + "title", "Default"),
                    setNames.Select(Function(name) New XElement(AppNs + "collection", New XAttribute("href", name), New XElement(AtomNs + "title", name)))))
        End Function

        Friend Function Feed(entitySet As EntitySet, entities As IEnumerable(Of Object), Optional href As String = Nothing) As XElement
            href = If(href, entitySet.Name)
            Return New XElement(AtomNs + "feed", RootAttributes(),
                New XElement(AtomNs + "title", New XAttribute("type", "text"), entitySet.Name),
                New XElement(AtomNs + "id", serviceRoot & href),
                New XElement(AtomNs + "updated", XmlConvert.ToString(Date.UtcNow, XmlDateTimeSerializationMode.Utc)),
                New XElement(AtomNs + "link", New XAttribute("rel", "self"), New XAttribute("title", entitySet.Name), New XAttribute("href", href)),
                entities.Select(Function(entity) Entry(entitySet, entity, False)))
        End Function

        Friend Function Entry(entitySet As EntitySet, entity As Object, Optional isRoot As Boolean = True) As XElement
            Dim entityType = entitySet.ElementType
            Dim self = EditLink(entitySet, entity, False)
            Dim clrType = entity.GetType()
            Return New XElement(AtomNs + "entry", If(isRoot, RootAttributes(), Nothing),
                New XElement(AtomNs + "id", serviceRoot & self),
                New XElement(AtomNs + "title", New XAttribute("type", "text")),
                New XElement(AtomNs + "updated", XmlConvert.ToString(Date.UtcNow, XmlDateTimeSerializationMode.Utc)),
                New XElement(AtomNs + "author", New XElement(AtomNs + "name")),
                New XElement(AtomNs + "link", New XAttribute("rel", "edit"), New XAttribute("title", entityType.Name), New XAttribute("href", self)),
                entityType.NavigationProperties.Select(Function(navigation) New XElement(AtomNs + "link",
                    New XAttribute("rel", RelatedUri & navigation.Name),
                    New XAttribute("type", "application/atom+xml;type=" & If(navigation.ToEndMember.RelationshipMultiplicity = RelationshipMultiplicity.Many, "feed", "entry")),
                    New XAttribute("title", navigation.Name),
                    New XAttribute("href", self & "/" & navigation.Name))),
                New XElement(AtomNs + "category", New XAttribute("term", entityType.FullName), New XAttribute("scheme", SchemeUri)),
                New XElement(AtomNs + "content", New XAttribute("type", "application/xml"),
                    New XElement(MetadataNs + "properties", entityType.Properties.Select(Function(p) PropertyElement(p, clrType.GetProperty(p.Name).GetValue(entity, Nothing))))))
        End Function

        Private Function RootAttributes() As Object()
            Return New Object() {
                New XAttribute(XNamespace.Xml + "base", serviceRoot),
                New XAttribute(XNamespace.Xmlns + "d", DataNs),
                New XAttribute(XNamespace.Xmlns + "m", MetadataNs),
                New XAttribute("xmlns", AtomNs)}
        End Function

        Private Shared Function PropertyElement(p As EdmProperty, value As Object) As XElement
            Dim element As New XElement(DataNs + p.Name)
            Dim typeName = p.TypeUsage.EdmType.Name
            If typeName <> "String" Then element.Add(New XAttribute(MetadataNs + "type", "Edm." & typeName))
            If value Is Nothing Then
                element.Add(New XAttribute(MetadataNs + "null", "true"))
            Else
                element.Add(FormatValue(value))
            End If
            Return element
        End Function

        Private Shared Function FormatValue(value As Object) As String
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Boolean
                    Return XmlConvert.ToString(CBool(value))
                Case TypeCode.DateTime
                    Return XmlConvert.ToString(CDate(value), XmlDateTimeSerializationMode.RoundtripKind)
                Case TypeCode.Single
                    Return XmlConvert.ToString(CSng(value))
                Case TypeCode.Double
                    Return XmlConvert.ToString(CDbl(value))
            End Select
            If TypeOf value Is Byte() Then Return Convert.ToBase64String(CType(value, Byte()))
            Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Function

        Private Shared Function ParseValue(text As String, type As Type) As Object
            Dim underlying = If(Nullable.GetUnderlyingType(type), type)
            If underlying Is GetType(Byte()) Then Return Convert.FromBase64String(text)
            If underlying Is GetType(Boolean) Then Return XmlConvert.ToBoolean(text)
            If underlying Is GetType(Date) Then Return XmlConvert.ToDateTime(text, XmlDateTimeSerializationMode.RoundtripKind)
            Return Convert.ChangeType(text, underlying, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Set(key) of an entity, relative to the service root or, with absolute, whole.</summary>
        Friend Function EditLink(entitySet As EntitySet, entity As Object, absolute As Boolean) As String
            Dim clrType = entity.GetType()
            Dim keys = entitySet.ElementType.KeyMembers
            Dim parts = keys.Select(Function(k) If(keys.Count = 1, "", k.Name & "=") & KeyLiteral(clrType.GetProperty(k.Name).GetValue(entity, Nothing)))
            Return If(absolute, serviceRoot, "") & entitySet.Name & "(" & String.Join(",", parts) & ")"
        End Function

        ''' <summary>
        ''' Only strings are marked here, and numbers and dates are written as plain text, so a
        ''' Decimal key is 5 and an Int64 key 64; WCF Data Services writes 5M, 64L and
        ''' datetime'...', and this stub's ParseKey rejects those forms.
        ''' </summary>
        Private Shared Function KeyLiteral(value As Object) As String
            If TypeOf value Is String Then Return "'" & Uri.EscapeDataString(CStr(value).Replace("'", "''")) & "'"
            Return FormatValue(value)
        End Function

        ''' <summary>The key values in 1, 'ALFKI' or OrderID=10248,ProductID=11.</summary>
        Friend Function ParseKey(entityType As EntityType, keyText As String) As IEnumerable(Of KeyValuePair(Of String, Object))
            Dim parts As New List(Of String)
            Dim start = 0, quoted = False
            For i = 0 To keyText.Length - 1
                If keyText(i) = "'"c Then quoted = Not quoted
                If keyText(i) = ","c AndAlso Not quoted Then
                    parts.Add(keyText.Substring(start, i - start))
                    start = i + 1
                End If
            Next
            parts.Add(keyText.Substring(start))
            Dim keys = entityType.KeyMembers
            If parts.Count <> keys.Count Then Throw SyntaxError(keyText)
            Dim values As New List(Of KeyValuePair(Of String, Object))
            For i = 0 To parts.Count - 1
                Dim part = parts(i).Trim()
                Dim member = keys(i)
                Dim equals = part.IndexOf("="c)
                If equals > 0 AndAlso Not part.StartsWith("'") Then
                    Dim name = part.Substring(0, equals).Trim()
                    If Not keys.TryGetValue(name, False, member) Then Throw SyntaxError(keyText)
                    part = part.Substring(equals + 1).Trim()
                ElseIf keys.Count > 1 Then
                    Throw SyntaxError(keyText)
                End If
                Dim clrType = CType(member.TypeUsage.EdmType, PrimitiveType).ClrEquivalentType
                Dim value As Object
                Try
                    If part.Length >= 2 AndAlso part.StartsWith("'") AndAlso part.EndsWith("'") Then
                        If clrType IsNot GetType(String) Then Throw SyntaxError(keyText)
                        value = part.Substring(1, part.Length - 2).Replace("''", "'")
                    Else
                        If clrType Is GetType(String) Then Throw SyntaxError(keyText)
                        value = ParseValue(part, clrType)
                    End If
                Catch ex As FormatException
                    Throw SyntaxError(keyText)
                Catch ex As OverflowException
                    Throw SyntaxError(keyText)
                End Try
                values.Add(New KeyValuePair(Of String, Object)(member.Name, value))
            Next
            If values.Select(Function(v) v.Key).Distinct().Count() <> keys.Count Then Throw SyntaxError(keyText)
            Return values
        End Function

        Private Shared Function SyntaxError(keyText As String) As DataServiceException
            Return New DataServiceException(400, "Bad Request - Error in query syntax: the key '" & keyText & "' is not valid.")
        End Function

        ''' <summary>
        ''' Puts the properties of an entry into the entity. Keys are taken only for a new entity;
        ''' replace resets the properties that the entry leaves out.
        ''' </summary>
        Friend Sub ReadProperties(entry As XElement, entityType As EntityType, entity As Object, isNew As Boolean, replace As Boolean)
            Dim properties = entry.Descendants(MetadataNs + "properties").FirstOrDefault()
            If entry.Name <> AtomNs + "entry" OrElse properties Is Nothing Then
                Throw New DataServiceException(400, "The request body is not an Atom entry with properties.")
            End If
            Dim clrType = entity.GetType()
            Dim given As New HashSet(Of String)
            For Each element In properties.Elements()
                Dim p As EdmProperty = Nothing
                If element.Name.Namespace <> DataNs OrElse Not entityType.Properties.TryGetValue(element.Name.LocalName, False, p) Then
                    Throw New DataServiceException(400, "The property '" & element.Name.LocalName & "' is not defined on the type '" & entityType.FullName & "'.")
                End If
                given.Add(p.Name)
                If Not isNew AndAlso entityType.KeyMembers.Contains(p.Name) Then Continue For
                Dim target = clrType.GetProperty(p.Name)
                Dim value As Object = Nothing
                If CStr(element.Attribute(MetadataNs + "null")) <> "true" Then
                    Try
                        value = ParseValue(element.Value, target.PropertyType)
                    Catch ex As FormatException
                        Throw New DataServiceException(400, "The value of the property '" & p.Name & "' is not valid.")
                    End Try
                End If
                target.SetValue(entity, value, Nothing)
            Next
            If replace Then
                For Each p In entityType.Properties.Where(Function(x) Not given.Contains(x.Name) AndAlso Not entityType.KeyMembers.Contains(x.Name))
                    clrType.GetProperty(p.Name).SetValue(entity, Nothing, Nothing)
                Next
            End If
        End Sub

    End Class

    ''' <summary>A status, its headers and its body, written to the HTTP response.</summary>
    Friend Class DataServiceResponse

        Private status As Integer
        Private contentType As String
        Private location As String
        Private body As XElement

        Friend Shared Function Xml(status As Integer, body As XElement) As DataServiceResponse
            Return New DataServiceResponse With {.status = status, .contentType = "application/xml", .body = body}
        End Function

        Friend Shared Function Feed(body As XElement) As DataServiceResponse
            Return New DataServiceResponse With {.status = 200, .contentType = "application/atom+xml", .body = body}
        End Function

        Friend Shared Function Entry(status As Integer, body As XElement, location As String) As DataServiceResponse
            Return New DataServiceResponse With {.status = status, .contentType = "application/atom+xml", .body = body, .location = location}
        End Function

        Friend Shared Function NoContent() As DataServiceResponse
            Return New DataServiceResponse With {.status = 204}
        End Function

        ''' <summary>The error body, with the status of the failure: 4xx for the request's faults, 500 else.</summary>
        Friend Shared Function ForError(ex As Exception) As DataServiceResponse
            Dim status = 500
            If TypeOf ex Is Reflection.TargetInvocationException AndAlso ex.InnerException IsNot Nothing Then ex = ex.InnerException
            If TypeOf ex Is DataServiceException Then
                status = CType(ex, DataServiceException).StatusCode
            ElseIf TypeOf ex Is XmlException OrElse TypeOf ex Is ConstraintException OrElse TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is FormatException Then
                status = 400
            End If
            ' The base exception's message is always sent, so a database message such as a
            ' foreign-key name reaches the client; WCF Data Services by default sends a generic
            ' message for exceptions other than DataServiceException unless verbose errors are on.
            Dim message = ex.GetBaseException().Message
            Return Xml(status, New XElement(AtomFormat.MetadataNs + "error",
                New XAttribute("xmlns", AtomFormat.MetadataNs),
                New XElement(AtomFormat.MetadataNs + "code"),
                New XElement(AtomFormat.MetadataNs + "message", New XAttribute(XNamespace.Xml + "lang", "en-US"), message)))
        End Function

        Friend Sub WriteTo(response As HttpResponse)
            response.StatusCode = status
            response.AddHeader("DataServiceVersion", "1.0;")
            If location IsNot Nothing Then response.AddHeader("Location", location)
            If body Is Nothing Then Return
            response.ContentType = contentType & ";charset=utf-8"
            Using writer = XmlWriter.Create(response.OutputStream, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
                body.WriteTo(writer)
            End Using
        End Sub

    End Class

End Namespace
