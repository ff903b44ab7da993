' Stand-in for the Silverlight runtime: the controls that Page.xaml holds. See Application.vb.

Namespace System.Windows.Controls

    Public Class Control
        Inherits FrameworkElement
    End Class

    Public Class UserControl
        Inherits Control

        Public Property Content As UIElement
    End Class

    Public Class Panel
        Inherits FrameworkElement

        Public ReadOnly Property Children As New List(Of UIElement)
    End Class

    Public Class Grid
        Inherits Panel
    End Class

    Public Class TextBox
        Inherits Control

        ''' <summary>
        ''' Setting Text does no thread check here, unlike TextBlock in this stub. In Silverlight,
        ''' setting a control's property off the UI thread throws UnauthorizedAccessException.
        ''' </summary>
        Public Property Text As String = ""
    End Class

    Public Class TextBlock
        Inherits FrameworkElement

        Private textValue As String = ""

        Public Property Text As String
            Get
                Return textValue
            End Get
            Set(value As String)
                Dispatcher.VerifyAccess()
                textValue = value
            End Set
        End Property
    End Class

    Public Class Button
        Inherits Control

        Public Event Click As RoutedEventHandler

        Public Property Content As Object

        Public Sub RaiseClick()
            RaiseEvent Click(Me, New RoutedEventArgs())
        End Sub
    End Class

    Public Class DataGridPreparingCellForEditEventArgs
        Inherits EventArgs

        Public Sub New(editingElement As FrameworkElement)
            Me.EditingElement = editingElement
        End Sub

        Public ReadOnly Property EditingElement As FrameworkElement
    End Class

    ''' <summary>Shows the rows of its ItemsSource; one row may be selected and edited.</summary>
    Public Class DataGrid
        Inherits Control

        Private selectedIndexValue As Integer = -1

        Public Event PreparingCellForEdit As EventHandler(Of DataGridPreparingCellForEditEventArgs)

        Private itemsSourceValue As IEnumerable

        ''' <summary>The grid follows the changes of a collection that tells of them, on the UI thread only.</summary>
        Public Property ItemsSource As IEnumerable
            Get
                Return itemsSourceValue
            End Get
            Set(value As IEnumerable)
                Dispatcher.VerifyAccess()
                Dim changing = TryCast(itemsSourceValue, INotifyCollectionChanged)
                If changing IsNot Nothing Then RemoveHandler changing.CollectionChanged, AddressOf ItemsChanged
                itemsSourceValue = value
                changing = TryCast(value, INotifyCollectionChanged)
                If changing IsNot Nothing Then AddHandler changing.CollectionChanged, AddressOf ItemsChanged
            End Set
        End Property

        Private Sub ItemsChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
            Dispatcher.VerifyAccess()
        End Sub

        Public ReadOnly Property Rows As IList(Of Object)
            Get
                If ItemsSource Is Nothing Then Return New List(Of Object)
                Return ItemsSource.Cast(Of Object)().ToList()
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return selectedIndexValue
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= Rows.Count Then Throw New ArgumentOutOfRangeException(NameOf(SelectedIndex))
                selectedIndexValue = value
            End Set
        End Property

        Public ReadOnly Property SelectedItem As Object
            Get
                If selectedIndexValue < 0 OrElse selectedIndexValue >= Rows.Count Then Return Nothing
                Return Rows(selectedIndexValue)
            End Get
        End Property

        ''' <summary>
        ''' Edits a cell of the selected row as the grid does: PreparingCellForEdit with an editing text
        ''' box, the new value put into the row's property, then the text box's LostFocus.
        ''' </summary>
        Public Sub EditSelectedCell(propertyName As String, text As String)
            Dim row = SelectedItem
            If row Is Nothing Then Throw New InvalidOperationException("No row is selected.")
            Dim editor As New TextBox With {.Text = text}
            RaiseEvent PreparingCellForEdit(Me, New DataGridPreparingCellForEditEventArgs(editor))
            Dim [property] = row.GetType().GetProperty(propertyName)
            Dim type = If(Nullable.GetUnderlyingType([property].PropertyType), [property].PropertyType)
            Dim value = If(text = "" AndAlso type IsNot GetType(String), Nothing, Convert.ChangeType(text, type, Globalization.CultureInfo.InvariantCulture))
            [property].SetValue(row, value, Nothing)
            editor.RaiseLostFocus()
        End Sub
    End Class

End Namespace
