Imports System.Reflection
Imports VelvaDor.UIComponents
Imports VelvaDor.UIComponents.Enumerations

''' <summary>
''' Tests the VelvaDor.UIComponents controls. The tests check getValue by RDataType on text, list
''' and combo boxes and FormatObject's currency and percentage text. They also cover the currency
''' box's key filter, the taskExplorerBar's groups and click event, and the building of
''' TortazoToolBar and ImageListHolder.
''' </summary>
Public Class UIComponentsTests
    Private Shared Function Box(ByVal type As RDataType, ByVal text As String) As RTextBox
        Return New RTextBox With {.DataType = type, .Text = text}
    End Function

    <Fact>
    Public Sub GetValueByDataType()
        ' Currency drops the sign and commas. A percentage comes back as the number typed, 15
        ' rather than 0.15.
        Assert.Equal(1234.5, Box(RDataType.Currency_, "$1,234.50").getValue)
        Assert.Equal(15.0, Box(RDataType.Percentage_, "15%").getValue)
        Assert.Equal(2.5, Box(RDataType.Double_, "2.5").getValue)
        ' Text of any other type comes back as typed.
        Assert.Equal("abc", Box(RDataType.String_, "abc").getValue)
        Assert.Equal("30", Box(RDataType.Integer_, "30").getValue)
        Assert.Equal("x", Box(RDataType.Undetermined_, "x").getValue)
        ' Empty boxes.
        Assert.Equal("", Box(RDataType.String_, "").getValue)
        ' Empty boxes differ by type: a Date gives Nothing and a Currency gives 0, while a String
        ' gives "".
        Assert.Null(Box(RDataType.Date_, "").getValue)
        Assert.Equal(0, Box(RDataType.Currency_, "").getValue)
        ' A list box with no selected item.
        Assert.Equal("", New RListBox With {.DataType = RDataType.Double_}.getValue)
    End Sub

    <Fact>
    Public Sub FormatObjectOnCurrencyAndPercentage()
        ' Held As Object so that Text is read back through late binding after FormatObject.
        Dim money As Object = Box(RDataType.Currency_, "1234.5")
        GUIControlCommonMethods.FormatObject(money)
        Assert.Equal("$1,234.50", money.Text)
        Dim rate As Object = Box(RDataType.Percentage_, "15")
        GUIControlCommonMethods.FormatObject(rate)
        Assert.Equal("15.00%", rate.Text)
        ' A combo box's getValue is a fraction already.
        Dim comboRate As Object = New RComboBox With {.DataType = RDataType.Percentage_, .Text = "12.5"}
        GUIControlCommonMethods.FormatObject(comboRate)
        Assert.Equal("12.50%", comboRate.Text)
    End Sub

    <Fact>
    Public Sub CurrencyBoxFiltersKeys()
        ' OnKeyPress is protected, so it is called by reflection on a fresh box for each key.
        Dim press As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each key As Char In "7.$a"
            Dim e As New KeyPressEventArgs(key)
            press.Invoke(Box(RDataType.Currency_, ""), New Object() {e})
            ' Handled True means the key is refused: 7 and the dot pass, while $ and a are
            ' refused.
            Assert.Equal(Not Char.IsDigit(key) AndAlso key <> "."c, e.Handled)
        Next
    End Sub

    <Fact>
    Public Sub ExplorerBarGroups()
        Using bar As New taskExplorerBar
            ' The first child control is the Infragistics explorer bar; its groups are looked up
            ' by key.
            Dim groups = CType(bar.Controls(0), Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar).Groups
            bar.HideGroup(taskExplorerBar.Key._Tools)
            Assert.False(groups("Tools").Visible)
            bar.ShowGroup(taskExplorerBar.Key._Tools)
            Assert.True(groups("Tools").Visible)
            ' The first two arguments are the old key and the new one, so the group is then found
            ' under MyTools with the new text.
            bar.ChangeGroupName("Tools", "MyTools", "My Tools")
            Assert.Equal("My Tools", groups("MyTools").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExplorerBarItemClickIsPassedOn()
        Using form As New Form, bar As New taskExplorerBar
            form.Controls.Add(bar)
            ' The form is shown so the bar creates its child controls before they are searched.
            form.Show()
            Dim clicked As String = Nothing
            AddHandler bar.Item_Click, Sub(sender, e) clicked = e.Item.Key
            Dim link As Control = Nothing
            For Each c As Control In bar.Controls(0).Controls
                ' If no child has this text, link stays Nothing and the Invoke below throws.
                If c.Text = "New Property" Then link = c
            Next
            ' The event hands on the item's key, NewProperty, not the text shown.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, New Object() {EventArgs.Empty})
            Assert.Equal("NewProperty", clicked)
        End Using
    End Sub

    <Fact>
    Public Sub ToolBarAndImageListsBuild()
        Using holder As New ImageListHolder, toolbar As New TortazoToolBar
            Assert.NotNull(holder.Icon)
            Dim menu As MenuStrip = Nothing
            For Each c As Control In toolbar.Controls
                ' The toolbar's main-menu bar becomes a MenuStrip through the toolbars manager's
                ' EndInit; if none is found, menu stays Nothing and the next line throws.
                If TypeOf c Is MenuStrip Then menu = CType(c, MenuStrip)
            Next
            Assert.Equal("&File", menu.Items(0).Text)
            ' The count includes the separators the manager adds before each tool that starts a
            ' group.
            Assert.Equal(8, CType(menu.Items(0), ToolStripMenuItem).DropDownItems.Count)
        End Using
    End Sub
End Class
