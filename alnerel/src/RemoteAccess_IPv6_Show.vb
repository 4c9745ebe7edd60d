' Builds the menu level for the IPv6 show commands: a config entry and a help entry. Both share
' one syntax position taken from globalNextSyntaxPosition_ after it is advanced by one. The config
' entry has no child level, so no child initializer moves the counter, and it ends one above its
' entry value.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPv6_Show

    Public Function InitializeNetshRemoteAccessIPv6ShowData() As MyCommandItemCollection

        With InitializeNetshRemoteAccessIPv6ShowData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
        End With

        Dim i As Integer
        i = -1

        ' One increment for the whole level. If the counter is 4 on entry, both entries get 5.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        With InitializeNetshRemoteAccessIPv6ShowData
            Dim tmpSyntaxPosition As Integer
            tmpSyntaxPosition = globalNextSyntaxPosition_

            i = i + 1
            ' Nothing between entries changes the counter here. The reset keeps the same pattern
            ' as the IPv6 set level.
            globalNextSyntaxPosition_ = tmpSyntaxPosition

            ReDim Preserve .Item(i)

            With .Item(i)
                .DisplayName = "Configuration"
                .FullName = "Current Remote Access IPv6 Configuration"

                '            config [> <file>]
                .SyntaxPosition = tmpSyntaxPosition
                .Switch = "config"
                .Index = i
                ' Config runs on double click directly, with no child level attached.
                .ExecuteOnDBLClick = True
            End With

            i = i + 1
            globalNextSyntaxPosition_ = tmpSyntaxPosition

            ReDim Preserve .Item(i)

            With .Item(i)
                .DisplayName = "Help"
                .SyntaxPosition = tmpSyntaxPosition
                .Switch = "?"
                .Index = i
                .ExecuteOnDBLClick = True

            End With

            ' i ends at 1, so Count is 2.
            .Count = i + 1

        End With

    End Function


End Module
