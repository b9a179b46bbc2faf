Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Clicks a toolbar or menu tool of the client as a user would: through the item the toolbar
''' shows for it (its Tag is the tool). Runs inside the client's domain.
''' </summary>
Public Module Tools
    ''' <summary>
    ''' Clicks the tool with the key on the form's shown toolbars and menus (a key can also sit on a
    ''' hidden toolbar of another manager). The tool must be shown and enabled. The click is
    ''' posted, so a message box or dialog it opens does not block.
    ''' </summary>
    Public Sub ClickTool(ByVal form As Form, ByVal key As String)
        Dim item As ToolStripItem = Nothing
        UI(form, Sub()
                     item = FindItem(form.Controls.OfType(Of Control).SelectMany(AddressOf Strips).Where(Function(s) s.Visible).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)), key)
                     If item Is Nothing Then Throw New InvalidOperationException("No tool " & key)
                     Dim tool = CType(item.Tag, ToolBase)
                     If Not tool.SharedProps.Visible OrElse Not tool.SharedProps.Enabled Then Throw New InvalidOperationException("The tool " & key & " is hidden or disabled")
                 End Sub)
        form.BeginInvoke(New MethodInvoker(AddressOf item.PerformClick))
    End Sub

    Private Function Strips(ByVal c As Control) As IEnumerable(Of ToolStrip)
        Dim own = If(TypeOf c Is ToolStrip, {CType(c, ToolStrip)}, New ToolStrip() {})
        Return own.Concat(c.Controls.OfType(Of Control).SelectMany(AddressOf Strips))
    End Function

    Private Function FindItem(ByVal items As IEnumerable(Of ToolStripItem), ByVal key As String) As ToolStripItem
        For Each i In items
            If TypeOf i.Tag Is ToolBase AndAlso CType(i.Tag, ToolBase).Key = key Then Return i
            Dim dropDown = TryCast(i, ToolStripDropDownItem)
            If dropDown IsNot Nothing Then
                Dim found = FindItem(dropDown.DropDownItems.Cast(Of ToolStripItem), key)
                If found IsNot Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function
End Module
