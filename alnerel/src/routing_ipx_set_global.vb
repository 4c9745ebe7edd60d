' Builds the leaf form for the set-global command. Slots 0 and 1 are passed to ReplaceItemUsing
' together with entries from IpxSetGlobal, and slot 2 is a help item built here. The help item's
' syntax position is computed rather than written as a fixed number.
Option Explicit On 
Option Strict On

Module Routing_IPX_Set_Global
    Function InitializeNetshRoutingIPXSetGlobalData() As MyCommandItemCollection
        Dim x As New MyCommandItemCollection

        With x
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' This uses the named constant CommandItemSelectionIndeX_None where the other builders
            ' write -1.
            .CurrentlySelectedItemIndex = CommandItemSelectionIndeX_None

            .ReplaceItemUsing(0, IpxSetGlobal.UdpDestinations)
            .ReplaceItemUsing(1, IpxSetGlobal.NetbiosRouteSpecifiers)

            ' The help position is the value from GetSyntaxPos for the UdpDestinations entry plus
            ' the value from GetSyntaxOffSets(0, CreationOffsets). It is worked out again on every
            ' call.
            Dim SyntaxPosition As Integer = GetSyntaxPos(IpxSetGlobal.UdpDestinations)
            SyntaxPosition += GetSyntaxOffSets(0, CreationOffsets)

            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 2
                .DisplayName = "Help"
                .Switch = HelpSwitchConstant
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SyntaxPosition
            End With

            .Item(2) = _CommandItem

        End With
        Return x
    End Function
End Module
