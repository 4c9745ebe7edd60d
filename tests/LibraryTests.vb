Public Class LibraryTests

    <Fact>
    Public Sub EveryCategoryTreeIsBuiltThroughClass1()
        Dim form_ = MainForm
        For tree_ As Integer = 0 To 11
            Assert.True(VellaRen.Declarations.myCommandsTreE_(tree_).Count > 0, "tree " & tree_)
        Next
        Assert.Equal("Cscript Prnjobs.vbs", VellaRen.Declarations.myCommandsTreE_(8).Item(0).Switch)
    End Sub

    ''' <summary>
    ''' Walks Active Directory, Rep admin, Add, RepsFrom down to its options and checks the retry
    ''' option (shared-values group 74): the sub-command and the option follow the command.
    ''' </summary>
    <Fact>
    Public Sub RepadminOptionsFollowTheCommandInTheCommandBox()
        Dim form_ = MainForm
        ProcessCommandsMenuSelection(0)
        Row(form_.CommandsListView1, "Rep admin").Selected = True
        form_.CommandsListView1_SelectedIndexChanged(Nothing, EventArgs.Empty)
        Row(form_.CommandsListView2, "Add").Selected = True
        form_.CommandsListView2_SelectedIndexChanged(Nothing, EventArgs.Empty)
        Row(form_.CommandsListView3, "RepsFrom").Selected = True
        form_.CommandsListView3_SelectedIndexChanged(Nothing, EventArgs.Empty)
        Row(form_.LastCommandsListView, "Retry failed DC binding").Checked = True
        Assert.Equal("Repadmin /add /retry", form_.CommandBox.Text.Trim())
    End Sub

    ''' <summary>
    ''' Every list keeps Count equal to its items and each Index equal to its slot, every drop-down
    ''' list has Count filled entries, and every option sits after the command it belongs to.
    ''' </summary>
    <Fact>
    Public Sub EveryTreeKeepsTheInvariantsTheListsRelyOn()
        Dim form_ = MainForm
        Dim faults_ As New List(Of String)
        For tree_ As Integer = 0 To 11
            Walk(VellaRen.Declarations.myCommandsTreE_(tree_), tree_.ToString(), 0, True, faults_)
        Next
        Assert.Empty(faults_)
    End Sub

    <Fact>
    Public Sub ComboIndexPairsShareASlotAndTrueStartsANewList()
        Dim first_ As MyComboBoxItemsStruct
        Dim second_ As MyComboBoxItemsStruct
        alnerel.Declarations.IncrementComboIndex(True, True)
        first_.Item = New MyComboBoxItemStruct(1) {}
        first_.Item(alnerel.Declarations.IncrementComboIndex(False, True)).DisplayName = "Dynamic"
        first_.Item(alnerel.Declarations.IncrementComboIndex(False, True)).Switch = "dynamic"
        alnerel.Declarations.SetComboBoxData(first_, "Static", "static", alnerel.Declarations.IncrementComboIndex(False, False))
        first_.Count = alnerel.Declarations.IncrementComboIndex(False, True)
        Assert.Equal(0, alnerel.Declarations.IncrementComboIndex(True))
        alnerel.Declarations.SetComboBoxData(second_, "On", "on", alnerel.Declarations.IncrementComboIndex())

        Assert.Equal(2, first_.Count)
        Assert.Equal("Dynamic dynamic Static static", String.Join(" ", first_.Item(0).DisplayName, first_.Item(0).Switch, first_.Item(1).DisplayName, first_.Item(1).Switch))
        Assert.Equal(1, second_.Count)
        Assert.Equal("on", second_.Item(0).Switch)
    End Sub

    Private Shared Function Row(list_ As ListView, text_ As String) As ListViewItem
        For Each row_ As ListViewItem In list_.Items
            If row_.Text.EndsWith(text_) Then Return row_
        Next
        Throw New Xunit.Sdk.XunitException("no row " & text_ & " in " & list_.Name)
    End Function

    ''' <summary>
    ''' The command root of an option is the nearest item above it marked IsCommandRoot, or its
    ''' top-level item. The netsh remote-machine item (Flag3) stands at 0 on purpose: the program
    ''' moves its text into the Netsh root's switch.
    ''' </summary>
    Private Shared Sub Walk(branch_ As MyCommandItemCollection, path_ As String, rootPosition_ As Integer, top_ As Boolean, faults_ As List(Of String))
        Dim length_ As Integer = If(branch_.Item Is Nothing, 0, branch_.Item.Length)
        If branch_.Count <> length_ Then faults_.Add(path_ & ": Count " & branch_.Count & " for " & length_ & " items")
        For slot_ As Integer = 0 To length_ - 1
            Dim item_ As MyCommandItem = branch_.Item(slot_)
            Dim here_ As String = path_ & "/" & item_.DisplayName
            If item_.Index <> slot_ Then faults_.Add(here_ & ": Index " & item_.Index & " in slot " & slot_)
            With item_.ComboBoxItems
                If .Count > 0 AndAlso (.Item Is Nothing OrElse .Item.Length <> .Count OrElse Array.Exists(.Item, Function(entry_) String.IsNullOrEmpty(entry_.DisplayName))) Then faults_.Add(here_ & ": drop-down list of " & .Count)
            End With
            If Not top_ AndAlso item_.InputControlType > 0 AndAlso Not item_.Flag3 AndAlso item_.SyntaxPosition <= rootPosition_ Then faults_.Add(here_ & ": position " & item_.SyntaxPosition & " not after " & rootPosition_)
            Walk(item_.SubCommandsCollection, here_, If(top_ OrElse item_.IsCommandRoot, item_.SyntaxPosition, rootPosition_), False, faults_)
        Next
    End Sub

End Class
