' Stand-in for the browser plug-in that hosts the Silverlight client: a console host. It creates
' App as the plug-in does, then lets a person type into the page's text boxes, click its buttons,
' select and edit grid rows, and print the page. Eval and MessageBox print to the console.

Public Module ClientHost

    Public Const DefaultSource As String = "http://127.0.0.1:8080/ClientBin/AdoNetDataServices.xap"

    Public Function Main(args As String()) As Integer
        Dim app = Start(New Uri(If(args.Length > 0, args(0), DefaultSource)))
        Console.WriteLine("Commands: type <text box> [text] | click <button> | select <row> | edit <property> [value] | show | quit")
        Do
            Dim line = Console.ReadLine()
            If line Is Nothing OrElse line.Trim() = "quit" Then Exit Do
            If line.Trim() = "" Then Continue Do
            Try
                Execute(app, line)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        Loop
        Deployment.Current.Dispatcher.Invoke(AddressOf app.RaiseExit)
        Return 0
    End Function

    ''' <summary>Loads the application from the package's address: App, its Startup, then Loaded on its RootVisual.</summary>
    Public Function Start(source As Uri) As Application
        Dim app As Application = Nothing
        Deployment.Current.Dispatcher.Invoke(
            Sub()
                app = New AdoNetDataServices.App()
                app.Host.Source = source
                app.RaiseStartup()
                CType(app.RootVisual, FrameworkElement).RaiseLoaded()
            End Sub)
        Return app
    End Function

    ''' <summary>Runs one command on the UI thread; a handler's exception goes to the application.</summary>
    Public Sub Execute(app As Application, line As String)
        Dim words = line.Trim().Split(New Char() {" "c}, 3, StringSplitOptions.RemoveEmptyEntries)
        Dim rest = If(words.Length > 2, words(2), "")
        Dim page = CType(app.RootVisual, UserControl)
        Dim grid = Elements(page).OfType(Of DataGrid)().First()
        Dim work As Action
        Select Case words(0)
            Case "type"
                Dim box = TryCast(page.FindName(words(1)), TextBox)
                If box Is Nothing Then Throw New ArgumentException("No text box " & words(1))
                work = Sub() box.Text = rest
            Case "click"
                Dim caption = String.Join(" ", words.Skip(1))
                Dim button = Elements(page).OfType(Of Button)().FirstOrDefault(Function(b) CStr(b.Content) = caption)
                If button Is Nothing Then Throw New ArgumentException("No button " & caption)
                work = AddressOf button.RaiseClick
            Case "select"
                work = Sub() grid.SelectedIndex = CInt(words(1))
            Case "edit"
                work = Sub() grid.EditSelectedCell(words(1), rest)
            Case "show"
                Console.Write(Show(page))
                Return
            Case Else
                Throw New ArgumentException("Unknown command " & words(0))
        End Select
        Deployment.Current.Dispatcher.Invoke(work)
    End Sub

    ''' <summary>The page as text: its text boxes, text blocks and grid rows, the selected row marked.</summary>
    Public Function Show(page As UserControl) As String
        Dim text As New Text.StringBuilder()
        For Each element In Elements(page)
            If TypeOf element Is TextBox Then text.AppendLine(element.Name & ": [" & CType(element, TextBox).Text & "]")
            If TypeOf element Is TextBlock Then text.AppendLine(element.Name & ": " & CType(element, TextBlock).Text)
            Dim grid = TryCast(element, DataGrid)
            If grid Is Nothing Then Continue For
            text.AppendLine(element.Name & ":")
            Dim rows = grid.Rows
            For i = 0 To rows.Count - 1
                Dim row = rows(i)
                Dim cells = row.GetType().GetProperties().Where(Function(p) p.PropertyType.IsValueType OrElse p.PropertyType Is GetType(String)).
                    Select(Function(p) p.Name & "=" & Convert.ToString(p.GetValue(row, Nothing), Globalization.CultureInfo.InvariantCulture))
                text.AppendLine(If(i = grid.SelectedIndex, " *", "  ") & "[" & i & "] " & String.Join(" ", cells))
            Next
        Next
        Return text.ToString()
    End Function

    Private Iterator Function Elements(element As UIElement) As IEnumerable(Of FrameworkElement)
        If TypeOf element Is FrameworkElement Then Yield CType(element, FrameworkElement)
        If TypeOf element Is UserControl Then
            For Each child In Elements(CType(element, UserControl).Content)
                Yield child
            Next
        ElseIf TypeOf element Is Panel Then
            For Each part In CType(element, Panel).Children
                For Each child In Elements(part)
                    Yield child
                Next
            Next
        End If
    End Function

End Module
