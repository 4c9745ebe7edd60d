''' <summary>
''' Builds the umount command's item list: a force checkbox, a delete-all checkbox, two auto-quoted
''' text boxes and a help item. Each item is appended to a growing array with consecutive Index and
''' SyntaxPosition values. Syntax positions start from the shared counter globalNextSyntaxPosition_,
''' so the result depends on how far other code has already advanced that counter.
''' </summary>
Module Umount

    Public Function InitializeUmountData() As MyCommandItemCollection

        Dim myCommandItemCollection_1 As MyCommandItemCollection
        '=======================================================================
        With myCommandItemCollection_1
            ' CurrentlySelectedItemIndex is set to -1, which lies outside the item indices 0 to 4
            ' that this function fills.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        '=======================================================================
        Dim myCommandItem_1 As New MyCommandItem
        '=======================================================================
        Dim index_ As Integer = -1
        ' The shared counter is advanced by one only; the five items below do not advance it
        ' further. Example: if the counter was 5, it becomes 6, the force item gets 7 and Help
        ' gets 11.
        globalNextSyntaxPosition_ += 1
        Dim nextSyntaxPosition As Integer = globalNextSyntaxPosition_
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        ' index_ starts at -1, so the first item gets index 0 and its array slot.
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '====================================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Force deletion of NFS network drives"
            .Switch = "-f"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' ReDim Preserve grows the array to index_ + 1 slots and keeps the earlier items. It must
        ' run before the assignment, or the store would fall outside the array.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '====================================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '====================================================================================

        '====================================================================================
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Delete all NFS network drives"
            .Switch = "-a"
            ' The -a switch and the two text boxes name each other in their DependencyPolicies.
            ' Text boxes are named by DisplayName, lowercased with spaces removed, and -a by its
            ' switch. Renaming any of the three means editing the other two strings.
            .DependencyPolicies = "drivelettertobedisconnected^14~0,networkmountpointtobedisconnected^14~0"
            .InputControlType = InputControlTypeEnum.CheckBox
            ' All three mutually linked items are marked required.
            .IsRequired = True
            .PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================
        '====================================================================================
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "drive letter to be disconnected"
            ' This mirrors the policy on -a, naming the switch and the mount-point box.
            .DependencyPolicies = "-a^14~0,networkmountpointtobedisconnected^14~0"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            ' AutoQuote is set only on the two free-text items.
            .AutoQuote = True
            .PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================
        '====================================================================================
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "network mount point to be disconnected"
            ' This completes the cycle by naming the drive-letter box and -a.
            .DependencyPolicies = "drivelettertobedisconnected^14~0,-a^14~0"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        Dim myCommandItem_Help As New MyCommandItem
        '====================================================================================
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        ' Help is built from New MyCommandItem instead of Functions.InitializeMyCommandItem, so it
        ' gets none of the defaults that function applies.
        With myCommandItem_Help
            .Index = index_
            .DisplayName = "Help"
            .Switch = "-?"
            ' Help is the only item in this list with ExecuteOnDBLClick set.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = alnerel.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' After this store, Count is set to index_ + 1, which is 5 here, matching the array
        ' length.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_Help
        '====================================================================================
        myCommandItemCollection_1.Count = index_ + 1
        '====================================================================================
        InitializeUmountData = myCommandItemCollection_1
        '=======================================================================

    End Function

End Module
