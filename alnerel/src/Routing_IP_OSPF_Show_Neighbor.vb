' Builds the three-item leaf list for showing OSPF neighbors: optional index= and rr= text fields,
' followed by a help item. Each item is built in a fresh object, stored at the slot matching its
' Index, and given SyntaxPosition Index plus 7.
Option Strict On
Option Explicit On 

Module Routing_IP_OSPF_Show_Neighbor

    Public Function InitializeNetshRoutingIPOSPFShowNeighborData() As MyCommandItemCollection
        Dim retColl As New MyCommandItemCollection
        Dim ReUsedItemPointer As MyCommandItem

        ' Count 3 must match the ReDim upper bound of 2 that follows from it.
        retColl.Count = 3
        ReDim retColl.Item(retColl.Count - 1)
        retColl.ExtractDataOfSelectedItemOnly = False
        retColl.IsEndOfBranch = True
        retColl.CurrentlySelectedItemIndex = -1
        retColl.ParentName = "Netsh routing IP OSPF Show neighbor"

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 0
            .DisplayName = "Index"
            .Switch = "index="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        retColl.Item(0) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 1
            .DisplayName = "Refresh Rate"
            .Switch = "rr="
            .InputControlType = InputControlTypeEnum.TextBox '1=text box, 2=CheckBox, 3=ComboBox, 4=textarea, 5=readonlycombobox
            ' The rr= field is quoted and concatenated like index=, and neither field is marked
            ' required.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        retColl.Item(1) = ReUsedItemPointer

        ReUsedItemPointer = New MyCommandItem
        With ReUsedItemPointer
            .Index = 2
            .DisplayName = "Help"
            ' The help item is last at SyntaxPosition 9 and uses the help background color.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 9
        End With
        retColl.Item(2) = ReUsedItemPointer

        Return retColl
    End Function

End Module
