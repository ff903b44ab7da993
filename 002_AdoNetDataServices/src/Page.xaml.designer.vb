Option Strict On
Option Explicit On


Partial Public Class Page
    Inherits Global.System.Windows.Controls.UserControl
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''LayoutRoot Control
    '''</summary>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''textBoxProductName Control
    '''</summary>
    Friend WithEvents textBoxProductName As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''textBoxUnitPrice Control
    '''</summary>
    Friend WithEvents textBoxUnitPrice As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''dataGrid1 Control
    '''</summary>
    Friend WithEvents dataGrid1 As Global.System.Windows.Controls.DataGrid
    
    '''<summary>
    '''textBlock Control
    '''</summary>
    Friend WithEvents textBlock As Global.System.Windows.Controls.TextBlock
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/AdoNetDataServices;component/Page.xaml", Global.System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),Global.System.Windows.Controls.Grid)
        Me.textBoxProductName = CType(Me.FindName("textBoxProductName"),Global.System.Windows.Controls.TextBox)
        Me.textBoxUnitPrice = CType(Me.FindName("textBoxUnitPrice"),Global.System.Windows.Controls.TextBox)
        Me.dataGrid1 = CType(Me.FindName("dataGrid1"),Global.System.Windows.Controls.DataGrid)
        Me.textBlock = CType(Me.FindName("textBlock"),Global.System.Windows.Controls.TextBlock)
    End Sub
End Class
