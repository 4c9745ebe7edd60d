' Builds the leaf parameter level for IPv6 set access. It holds a required mode combo box with
' enable and disable choices, plus help. Positions are fixed at 7 and 8 and do not use
' globalNextSyntaxPosition_. The children of the prefix and routeradvertise levels happen to start
' at 7 as well when the parent entry sits at 5.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPv6_Set_Access

    Public Function InitializeNetshRemoteAccessIPv6SetAccessData() As MyCommandItemCollection

        With InitializeNetshRemoteAccessIPv6SetAccessData

            ' Upper bound 1 gives two slots, matching Count = 2 on the next line.
            ReDim .Item(1)
            .Count = 2

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh RemoteAccess IPv6 Set access"

            With .Item(0)
                .Index = 0
                '            access {enable | disable}
                .DisplayName = "Mode"
                .Switch = "mode="
                .InputControlType = InputControlTypes.ComboBox
                .AutoQuote = True

                ' These switch texts are lower case (enable, disable), unlike the upper-case IPX
                ' choices.
                With .ComboBoxItems
                    .Count = 2
                    ReDim .Item(.Count - 1)
                    .Item(0).DisplayName = "Enable"
                    .Item(0).Switch = "enable"
                    .Item(1).DisplayName = "Disable"
                    .Item(1).Switch = "disable"
                End With

                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            ' The help entry uses /? and the help colour; it has no value of its own.
            With .Item(1)
                .Index = 1
                'Help
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With

        End With

    End Function
End Module
