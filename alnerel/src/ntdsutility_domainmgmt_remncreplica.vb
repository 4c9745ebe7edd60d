' Builds the form for removing a domain controller from an application directory partition's
' replica set: the partition DN and the DC's DNS name, both required.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt_RemNCReplica
Friend Function InitializeNTDSUtilityDomainMgmtRemNCReplicaData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        .Count = 2
        ' Two slots, indices 0 and 1, to agree with Count = 2.
        ReDim .Item(1)
        .ExtractDataOfSelectedItemOnly = False

        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim NewArgument As alnerel.MyCommandItem

        With NewArgument

            .Index = 0
            .DisplayName = "Application Directory Partition DN"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3

        End With

        .Item(0) = NewArgument

        ' Every property from the first field is assigned again, so field 1 picks up no value from
        ' field 0; SyntaxPosition goes from 3 to 4.
        With NewArgument

            .Index = 1
            .DisplayName = "DC DNS Name"
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .IsRequired = True

            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4

        End With

        .Item(1) = NewArgument

    End With

    InitializeNTDSUtilityDomainMgmtRemNCReplicaData = Item

End Function
End Module
