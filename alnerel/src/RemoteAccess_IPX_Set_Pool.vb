' Builds the leaf parameter level for IPX set pool. It holds two required text boxes, for the
' first network number and for the pool size, followed by help. Positions rise one per entry (7,
' 8, 9), so the help entry here sits one place later than in the single-value IPX set leaves.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPX_Set_Pool

Public Function InitializeNetshRemoteAccessIPXSetPoolData() As MyCommandItemCollection

    With InitializeNetshRemoteAccessIPXSetPoolData

        .Count = 3

        ' Upper bound 2 gives three slots, for firstnet, size and help, matching Count = 3.
        ReDim .Item(2)

        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        .ParentName = "Netsh RemoteAccess IPX SET POOL"

        With .Item(0)
            '        pool firstnet=<firstnet> size=<size>
            .Index = 0
            .DisplayName = "First Network Number"
            .Switch = "firstnet="
            ' These are free text boxes, not combo boxes, because both values are typed in by the
            ' user.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True

            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With .Item(1)

            '        pool firstnet=<firstnet> size=<size>
            .Index = 1
            .DisplayName = "Size"
            .Switch = "size="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True

            ' Both text values are required, so neither firstnet= nor size= is optional in this
            ' level.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With .Item(2)
            'Help
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Position 9 follows size at 8. Adding another value entry means shifting help to the
            ' next number.
            .SyntaxPosition = 9
        End With

    End With
End Function

End Module
