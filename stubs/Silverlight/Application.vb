' Stand-in for the Silverlight runtime, which exists nowhere on this machine: just the classes and
' members that App and Page use, so that they run under Mono. Nothing is drawn. The console host in
' stubs/ClientHost does the browser plug-in's part. The Raise* members are the stand-in's own, for
' that host; the plug-in does the same from inside.

Namespace System.Windows

    Public Class StartupEventArgs
        Inherits EventArgs
    End Class

    Public Class ApplicationUnhandledExceptionEventArgs
        Inherits EventArgs

        Public Sub New(exceptionObject As Exception)
            Me.ExceptionObject = exceptionObject
        End Sub

        Public ReadOnly Property ExceptionObject As Exception
        Public Property Handled As Boolean
    End Class

    ''' <summary>Where the application's package was loaded from.</summary>
    Public Class SilverlightHost
        Public Property Source As Uri
    End Class

    Public Class Application

        Public Event Startup As EventHandler(Of StartupEventArgs)
        Public Event [Exit] As EventHandler
        Public Event UnhandledException As EventHandler(Of ApplicationUnhandledExceptionEventArgs)

        Public Sub New()
            Current = Me
        End Sub

        Public Shared Property Current As Application
        Public ReadOnly Property Host As New SilverlightHost()
        Public Property RootVisual As UIElement

        Public Sub RaiseStartup()
            RaiseEvent Startup(Me, New StartupEventArgs())
        End Sub

        Public Sub RaiseExit()
            RaiseEvent [Exit](Me, EventArgs.Empty)
        End Sub

        ''' <summary>An exception that escaped a handler: unhandled ones end the application, as in the plug-in.</summary>
        Public Sub RaiseUnhandledException(ex As Exception)
            Dim args As New ApplicationUnhandledExceptionEventArgs(ex)
            RaiseEvent UnhandledException(Me, args)
            If Not args.Handled Then
                Console.WriteLine("Application ended by an unhandled exception: " & ex.ToString())
                Environment.Exit(1)
            End If
        End Sub

        ''' <summary>
        ''' Loads a component's XAML, embedded under its path in the assembly that the address names
        ''' (/Assembly;component/Path): makes its elements, names them for FindName, and hooks the event
        ''' attributes to the component's methods.
        ''' </summary>
        Public Shared Sub LoadComponent(component As Object, resourceLocator As Uri)
            Dim parts = resourceLocator.OriginalString.TrimStart("/"c).Split(New String() {";component/"}, StringSplitOptions.None)
            Dim assembly = AppDomain.CurrentDomain.GetAssemblies().First(Function(a) a.GetName().Name = parts(0))
            Using stream = assembly.GetManifestResourceStream(parts(1))
                If stream Is Nothing Then Throw New ArgumentException("No resource " & resourceLocator.OriginalString)
                Dim root = XDocument.Load(stream).Root
                Fill(root, component, component, TryCast(component, FrameworkElement))
            End Using
        End Sub

        Private Shared Function Build(element As XElement, component As Object, scope As FrameworkElement) As UIElement
            Dim type = GetType(UIElement).Assembly.GetTypes().FirstOrDefault(Function(t) t.Name = element.Name.LocalName AndAlso GetType(UIElement).IsAssignableFrom(t))
            If type Is Nothing Then Throw New NotSupportedException("The stand-in has no element " & element.Name.LocalName)
            Dim made = CType(Activator.CreateInstance(type), UIElement)
            Fill(element, made, component, scope)
            Return made
        End Function

        ''' <summary>Applies an element's attributes to its target and adds the elements it holds; property elements are left out.</summary>
        Private Shared Sub Fill(element As XElement, target As Object, component As Object, scope As FrameworkElement)
            Apply(element, target, component, scope)
            For Each child In element.Elements().Where(Function(e) Not e.Name.LocalName.Contains("."))
                AddChild(target, Build(child, component, scope))
            Next
        End Sub

        Private Shared Sub AddChild(parent As Object, child As UIElement)
            If TypeOf parent Is Panel Then
                CType(parent, Panel).Children.Add(child)
            ElseIf TypeOf parent Is UserControl Then
                CType(parent, UserControl).Content = child
            End If
        End Sub

        ''' <summary>Names, events and the plain properties that the stand-in's classes have; layout is left out.</summary>
        Private Shared Sub Apply(element As XElement, target As Object, component As Object, scope As FrameworkElement)
            For Each attribute In element.Attributes().Where(Function(a) Not a.IsNamespaceDeclaration)
                Dim name = attribute.Name.LocalName
                If name = "Name" Then
                    CType(target, FrameworkElement).Name = attribute.Value
                    If scope IsNot Nothing Then scope.names(attribute.Value) = target
                    Continue For
                End If
                Dim ev = target.GetType().GetEvent(name)
                If ev IsNot Nothing Then
                    Dim handler = component.GetType().GetMethod(attribute.Value, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                    ev.AddEventHandler(target, [Delegate].CreateDelegate(ev.EventHandlerType, component, handler))
                    Continue For
                End If
                Dim [property] = target.GetType().GetProperty(name)
                If [property] Is Nothing OrElse Not [property].CanWrite Then Continue For
                If attribute.Value = "{Binding}" Then
                    CType(target, FrameworkElement).boundProperty = [property]
                ElseIf [property].PropertyType Is GetType(String) OrElse [property].PropertyType Is GetType(Object) Then
                    [property].SetValue(target, attribute.Value, Nothing)
                End If
            Next
        End Sub

    End Class

    Public Class Deployment
        Public Shared ReadOnly Property Current As New Deployment()
        Public ReadOnly Property Dispatcher As Dispatcher = Dispatcher.Main
    End Class

    Public Delegate Sub RoutedEventHandler(sender As Object, e As RoutedEventArgs)

    Public Class RoutedEventArgs
        Inherits EventArgs
    End Class

    Public Class UIElement

        Public Event LostFocus As RoutedEventHandler

        Public ReadOnly Property Dispatcher As Dispatcher
            Get
                Return Dispatcher.Main
            End Get
        End Property

        Public Sub RaiseLostFocus()
            RaiseEvent LostFocus(Me, New RoutedEventArgs())
        End Sub
    End Class

    Public Class FrameworkElement
        Inherits UIElement

        Friend ReadOnly names As New Dictionary(Of String, Object)
        Friend boundProperty As PropertyInfo
        Private dataContextValue As Object

        Public Event Loaded As RoutedEventHandler

        Public Property Name As String

        ''' <summary>A property bound with {Binding} follows the data context.</summary>
        Public Property DataContext As Object
            Get
                Return dataContextValue
            End Get
            Set(value As Object)
                Dispatcher.VerifyAccess()
                dataContextValue = value
                If boundProperty IsNot Nothing Then boundProperty.SetValue(Me, value, Nothing)
            End Set
        End Property

        Public Function FindName(name As String) As Object
            Dim found As Object = Nothing
            names.TryGetValue(name, found)
            Return found
        End Function

        Public Sub RaiseLoaded()
            RaiseEvent Loaded(Me, New RoutedEventArgs())
        End Sub
    End Class

    Public Class MessageBox
        Public Shared Sub Show(messageBoxText As String)
            Dispatcher.Main.VerifyAccess()
            Console.WriteLine("MessageBox: " & messageBoxText)
        End Sub
    End Class

End Namespace

Namespace System.Windows.Threading

    ''' <summary>The UI thread: runs queued work one item at a time; what escapes goes to UnhandledException.</summary>
    Public Class Dispatcher

        Friend Shared ReadOnly Main As New Dispatcher()
        Private ReadOnly queue As New BlockingCollection(Of Action)
        Private ReadOnly thread As Global.System.Threading.Thread

        Private Sub New()
            thread = New Global.System.Threading.Thread(AddressOf Run) With {.IsBackground = True, .Name = "UI"}
            thread.Start()
        End Sub

        Private Sub Run()
            For Each work In queue.GetConsumingEnumerable()
                Execute(work)
            Next
        End Sub

        Private Shared Sub Execute(work As Action)
            Try
                work()
            Catch ex As Exception
                If TypeOf ex Is TargetInvocationException Then ex = ex.InnerException
                Windows.Application.Current.RaiseUnhandledException(ex)
            End Try
        End Sub

        ''' <summary>As in the plug-in, elements may be changed only on the UI thread.</summary>
        Friend Sub VerifyAccess()
            If Global.System.Threading.Thread.CurrentThread IsNot thread Then Throw New UnauthorizedAccessException("Invalid cross-thread access.")
        End Sub

        Public Sub BeginInvoke(d As [Delegate], ParamArray args As Object())
            queue.Add(Sub() d.DynamicInvoke(args))
        End Sub

        ''' <summary>Runs the work on the UI thread and waits for it and for what it queued at once.</summary>
        Public Sub Invoke(work As Action)
            Dim done As New Global.System.Threading.ManualResetEventSlim()
            queue.Add(Sub()
                          Execute(work)
                          queue.Add(AddressOf done.Set)
                      End Sub)
            done.Wait()
        End Sub
    End Class

End Namespace

Namespace System.Windows.Browser

    Public Class HtmlWindow
        ''' <summary>The browser would run the script; the stand-in prints it.</summary>
        Public Function Eval(code As String) As Object
            Console.WriteLine("Eval: " & code)
            Return Nothing
        End Function
    End Class

    Public Class HtmlPage
        Public Shared ReadOnly Property Window As New HtmlWindow()
    End Class

End Namespace
