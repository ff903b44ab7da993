Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data.Services.Client
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Media.Animation

Partial Public Class Page
    Inherits UserControl

    Public Delegate Sub NoArgsDelegate()
    Private proxy As ServiceReference1.NorthwindEntities
    Private obsvCollProducts As ObservableCollection(Of ServiceReference1.Products)
    Private prod As ServiceReference1.Products
    Private prodObj As ServiceReference1.Products

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub Page_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded
        ' The service address is resolved against the location the package was loaded from, one
        ' folder above it.
        proxy = New ServiceReference1.NorthwindEntities(New Uri(Application.Current.Host.Source, "../WebDataService1.svc"))

        ' Created once per load. Each fetch clears it and then adds the rows it got.
        obsvCollProducts = New ObservableCollection(Of ServiceReference1.Products)

    End Sub

#Region "GET"

    Private Sub OnGetData(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim query = From c In proxy.Products
                    Select c

        ' The LINQ query is cast back because BeginExecute exists only on DataServiceQuery. The
        ' query is passed as state so the callback can end the same instance.
        Dim query1 = DirectCast(query, DataServiceQuery(Of ServiceReference1.Products))

        query1.BeginExecute(AddressOf GetDataCallback, query1)

    End Sub

    Public Sub GetDataCallback(ByVal result As IAsyncResult)
        Try
            Dim query As DataServiceQuery(Of ServiceReference1.Products) = DirectCast(result.AsyncState, DataServiceQuery(Of ServiceReference1.Products))

            ' EndExecute rethrows any request or service error, and the Catch below shows it.
            Dim collection As IEnumerable(Of ServiceReference1.Products) = query.EndExecute(result)

            ' The grid's collection and binding change only on the UI thread, so the clearing, each
            ' row and the binding are queued on the Dispatcher, in this order.
            Dispatcher.BeginInvoke(New Action(AddressOf obsvCollProducts.Clear))
            For Each product As ServiceReference1.Products In collection
                Dispatcher.BeginInvoke(New Action(Of ServiceReference1.Products)(AddressOf obsvCollProducts.Add), product)

            Next
            Dispatcher.BeginInvoke(New Action(AddressOf BindGrid))
        Catch ex As Exception
            Dispatcher.BeginInvoke(New Action(Sub() textBlock.Text = "Error: " + ex.Message))
        End Try
    End Sub

    '----------------------------------------------------------------
    ' BindGrid()
    ' 
    'Sets the datacontext to the obsvCollProducts.
    '----------------------------------------------------------------

    Public Sub BindGrid()
        dataGrid1.DataContext = obsvCollProducts

    End Sub
#End Region

#Region "SAVE"


    '----------------------------------------------------------------
    ' OnSaveData()
    ' 
    ' This function shows both BeginSaveChanges, which calls SaveComplete.
    '----------------------------------------------------------------
    Private Sub OnSaveData(ByVal sender As Object, ByVal e As RoutedEventArgs)

        ' Sends every pending change the context tracks in one call: adds, updates, deleted links
        ' and deleted objects.
        proxy.BeginSaveChanges(AddressOf SaveComplete, Nothing)

    End Sub

    '----------------------------------------------------------------
    ' SaveComplete()
    '----------------------------------------------------------------
    Friend Sub SaveComplete(ByVal ar As IAsyncResult)
        Try
            proxy.EndSaveChanges(ar)
        Catch ex As Exception
            Dispatcher.BeginInvoke(New Action(Sub() MessageBox.Show(ex.ToString())))
        End Try


    End Sub


#End Region

#Region "EDIT"

    '----------------------------------------------------------------
    ' Products_PreparingCellForEdit
    ' 
    ' Sets up the Preparing Cell event for Editing.
    '----------------------------------------------------------------

    Private Sub Products_PreparingCellForEdit(ByVal sender As Object, ByVal e As DataGridPreparingCellForEditEventArgs)
        ' Removing before adding keeps a single handler when the same editing element is prepared
        ' again. Removing a handler that was never added does nothing.
        RemoveHandler e.EditingElement.LostFocus, AddressOf Textbox_LostFocus

        AddHandler e.EditingElement.LostFocus, AddressOf Textbox_LostFocus

        ' Remembers the row being edited, so the LostFocus handler marks that product.
        prod = CType(dataGrid1.SelectedItem, ServiceReference1.Products)

    End Sub


    '----------------------------------------------------------------
    ' Textbox_LostFocus
    ' 
    ' Marks the edited product as updated in the proxy.
    '----------------------------------------------------------------

    Friend Sub Textbox_LostFocus(ByVal sender As Object, ByVal e As EventArgs)

        ' Marks the product as modified. Grid edits reach the service only on a save after this
        ' call.
        proxy.UpdateObject(prod)
    End Sub

#End Region


#Region "Insert"

    '----------------------------------------------------------------
    ' OnInsertData 
    ' 
    ' Retrieves the information from the textboxes and calls InsertComplete.
    '----------------------------------------------------------------

    Private Sub OnInsertData(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim prod As New ServiceReference1.Products()
        prod.ProductName = textBoxProductName.Text
        ' CDec throws for empty or non-numeric text, before anything is added to the context. The
        ' error is shown and nothing is inserted.
        Try
            prod.UnitPrice = CDec(textBoxUnitPrice.Text)
        Catch ex As Exception
            textBlock.Text = "OnInsert Error: " + ex.Message
            Return
        End Try

        ' The new product is not added to the grid's collection, so it appears only after another
        ' fetch.
        proxy.AddToProducts(prod)
        ' This save also sends any other pending changes, such as grid edits.
        proxy.BeginSaveChanges(AddressOf InsertComplete, Nothing)


    End Sub

    '----------------------------------------------------------------
    ' InsertComplete
    '----------------------------------------------------------------
    Friend Sub InsertComplete(ByVal ar As IAsyncResult)
        Try
            proxy.EndSaveChanges(ar)
        Catch ex As Exception
            Dispatcher.BeginInvoke(New Action(Sub() MessageBox.Show(ex.ToString())))
        End Try
    End Sub

#End Region

    '----------------------------------------------------------------
    ' OnDeleteData
    ' 
    ' Checks if the dataGrid is selected then sets the prodObj to the
    ' selected object and runs BeginLoadProperty.
    '----------------------------------------------------------------

    Private Sub OnDeleteData(ByVal sender As Object, ByVal e As RoutedEventArgs)
        ' An index of -1 means no row is selected, and then nothing is deleted.
        If dataGrid1.SelectedIndex <> -1 Then
            Try
                prodObj = CType(dataGrid1.SelectedItem, ServiceReference1.Products)

                BeginUnBindDeleteProduct(prodObj)

                textBlock.Text = "Saving Changes..."


            Catch ex As Exception
                textBlock.Text = "OnDelete Error: " + ex.Message
            End Try
        End If
    End Sub

    '----------------------------------------------------------------
    ' BeginUnBindDeleteProduct(prodObj As ServiceReference1.Products)
    ' 
    ' Runs the BeginLoadProperty with a call to EndUnBindDeleteProduct.
    '----------------------------------------------------------------
    Private Sub BeginUnBindDeleteProduct(prodObj As ServiceReference1.Products)
        Try

            ' The order lines are loaded first so that their links can be removed before the
            ' product is deleted. The product travels as the state object.
            proxy.BeginLoadProperty(prodObj, "Order_Details", AddressOf EndUnBindDeleteProduct, prodObj)
        Catch ex As Exception
            textBlock.Text = "BeginUnBindDeleteCategory Error: " + ex.Message
        End Try
    End Sub

    '----------------------------------------------------------------
    'EndUnBindDeleteProduct(asyncResult As IAsyncResult)
    '
    'Deletes the Links associated with the Product and the product
    'if succesful it will call a save.
    '----------------------------------------------------------------
    Private Sub EndUnBindDeleteProduct(asyncResult As IAsyncResult)
        Dim product As ServiceReference1.Products = CType(asyncResult.AsyncState, ServiceReference1.Products)
        Try
            proxy.EndLoadProperty(asyncResult)

            For Each orderDetail As ServiceReference1.Order_Details In product.Order_Details

                ' Each removed link, and then the product itself, goes out in the same save.
                proxy.DeleteLink(product, "Order_Details", orderDetail)
            Next

            proxy.DeleteObject(product)

            ' The product travels as the state object. Its row leaves the grid only once the save
            ' has succeeded.
            proxy.BeginSaveChanges(AddressOf OnSaveChangesCompleted, product)

        Catch ex As Exception
            Dispatcher.BeginInvoke(New Action(Sub() textBlock.Text = "EndUnbindDelete Error: " + ex.Message))
        End Try

    End Sub

    '----------------------------------------------------------------
    ' OnSaveChangesCompleted(result As IAsyncResult)
    ' 
    ' Verifies the change with an end save. 
    '----------------------------------------------------------------
    Private Sub OnSaveChangesCompleted(result As IAsyncResult)
        Try
            ' EndSaveChanges throws if any request in the save failed, so "Completed" appears only
            ' on success.
            proxy.EndSaveChanges(result)

            ' The grid and the text change on the UI thread, through the Dispatcher.
            Dispatcher.BeginInvoke(New Action(Of ServiceReference1.Products)(AddressOf obsvCollProducts.Remove), result.AsyncState)
            Dispatcher.BeginInvoke(New Action(Sub() textBlock.Text = "Completed"))
        Catch ex As Exception
            Dispatcher.BeginInvoke(New Action(Sub() textBlock.Text = "OnSaveChangesCompleted Error: " + ex.Message))
        End Try
    End Sub

  
End Class
