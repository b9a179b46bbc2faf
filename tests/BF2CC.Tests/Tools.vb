Imports BF2CC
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

    ''' <summary>The tool strips in the control, itself included.</summary>
    Public Function Strips(ByVal c As Control) As IEnumerable(Of ToolStrip)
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

    ''' <summary>
    ''' Clicks the tool of that manager of the main window (its managers share keys, e.g.
    ''' "Maplist") through the item its toolbar or menu shows; a menu is opened first, as a user
    ''' does. The click is posted.
    ''' </summary>
    Public Sub ClickTool(ByVal manager As UltraToolbarsManager, ByVal key As String)
        Dim main = cls_Globals.Forms.Form1
        Dim item As ToolStripItem = Nothing
        UI(main, Sub()
                     Dim sp = manager.Tools(key).SharedProps
                     Dim find = Function() Strips(main).SelectMany(Function(s) Flatten(s.Items)).First(Function(i) TypeOf i.Tag Is ToolBase AndAlso CType(i.Tag, ToolBase).SharedProps Is sp)
                     item = find()
                     Dim menus As New List(Of ToolStripDropDownItem)
                     Dim owner = TryCast(item.OwnerItem, ToolStripDropDownItem)
                     Do While owner IsNot Nothing
                         menus.Insert(0, owner)
                         owner = TryCast(owner.OwnerItem, ToolStripDropDownItem)
                     Loop
                     For Each m In menus
                         m.ShowDropDown()
                     Next
                     item = find()
                     If Not item.Available OrElse Not item.Enabled Then Throw New InvalidOperationException("The tool " & key & " is hidden or disabled")
                 End Sub)
        main.BeginInvoke(New MethodInvoker(AddressOf item.PerformClick))
    End Sub

    ''' <summary>The items with those of their menus.</summary>
    Public Function Flatten(ByVal items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return items.Cast(Of ToolStripItem).SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripDropDownItem, Flatten(CType(i, ToolStripDropDownItem).DropDownItems), Enumerable.Empty(Of ToolStripItem))))
    End Function

    ''' <summary>Answers the file dialog shown next with the path, or with Cancel for Nothing.</summary>
    Public Sub AnswerFileDialog(ByVal file As String)
        Dim f As Form = WaitFor(Function() OpenForms.FirstOrDefault(Function(x) x.GetType.Name = "DialogForm" AndAlso x.Visible), 30, "the file dialog")
        Const flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim dialog As Object = f.GetType.GetField("owner", flags).GetValue(f)
        Dim field = Function(name As String) GetType(FileDialog).GetField(name, flags).GetValue(dialog)
        UI(f, Sub()
                  If file Is Nothing Then
                      CType(field("cancelButton"), Button).PerformClick()
                  Else
                      CType(field("fileNameComboBox"), ComboBox).Text = file
                      CType(field("openSaveButton"), Button).PerformClick()
                  End If
              End Sub)
        WaitFor(Function() Not f.Visible, 10, "the file dialog to close")
    End Sub

    ''' <summary>The client's log window text.</summary>
    Public Function LogText() As String
        Dim s As String = Nothing
        UI(cls_Globals.Forms.Form1, Sub() s = cls_Globals._ctlLog.txtLog.Text)
        Return s
    End Function
End Module
