''' <summary>
''' Starts the main window for each test as Sub Main does, shows it, and closes it afterwards.
''' Children are opened through the main window's own menu items.
''' </summary>
Public MustInherit Class MainWindowTest
    Implements IDisposable

    Protected ReadOnly Main As New Frm_Main

    Protected Sub New()
        Main.Show()
        Pump()
    End Sub

    ''' <summary>Lets the window handle the messages that the last action queued.</summary>
    Protected Shared Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Protected ReadOnly Property LogLines() As String()
        Get
            Return Main.RichTextBox1.Lines
        End Get
    End Property

    ''' <summary>Clicks the menu item and returns the child window that it opened.</summary>
    Protected Function Open(Of T As Form)(ByVal Item As MenuItem) As T
        Item.PerformClick()
        Pump()
        Return Main.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Presses a toolbar button as a click does: ToolBar.OnButtonClick raises ButtonClick.
    ''' </summary>
    Protected Shared Sub Press(ByVal Bar As ToolBar, ByVal Tag As String)
        Dim Button As ToolBarButton = Bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) Tag.Equals(b.Tag))
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Bar, New Object() {New ToolBarButtonClickEventArgs(Button)})
        Pump()
    End Sub

    ''' <summary>The texts of a list's items, in the order that the list shows them.</summary>
    Protected Shared Function Texts(ByVal Items As IEnumerable) As String()
        Return Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray()
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
        Main.Dispose()
    End Sub

End Class
