' Builds the local roles menu: a launch entry, add, connections, list, remove and show entries,
' then Help and Quit. Like the IFM menu, it raises the shared syntax-position counter while it
' builds, giving all its entries one common position and letting child argument lists place their
' items after it, then lowers the counter before returning. Add and Remove get separately built
' copies of the same Account/Role list.
Option Strict On
Option Explicit On

Imports System

Module Initialize_NTDSUtility_Local_Roles_Data
  Function InitializeNTDSUtilityLocalRolesData() As MyCommandItemCollection
    InitializeNTDSUtilityLocalRolesData = New MyCommandItemCollection
    With InitializeNTDSUtilityLocalRolesData
      .ExtractDataOfSelectedItemOnly = True
      .CurrentlySelectedItemIndex = -1
      Dim index_ As Integer = -1
      ' This is raised before the child builders below run; if it held 3, these entries sit at 4
      ' and the Account item under Add sits at 5.
      globalNextSyntaxPosition_ += 1

      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = ">Launch->"
        .Switch = "Local roles"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .ExecuteOnDBLClick = True ' so, the dblclick on a ">Launch-" item executes it (jumps to the associated subcommands)
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Add account"
        .Description = "Add an account to a local role"
        .Switch = "Add"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .SubCommandsCollection = Initialize_NTDSUtility_Local_Roles_Add_Data.InitializeNTDSUtilityLocalRolesAddData()
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Connections"
        ' Connections has an empty FullName and Switch and hands off to the connections menu
        ' builder from another module.
        .FullName = ""
        .Description = "Invoke the server connections submenu"
        .Switch = ""
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .SubCommandsCollection = NTDSUtilityConfigSettingsConnections.InitializeNTDSUtilityConfigSettingsConnectionsData()
      End With

      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "List roles"
        .Description = "List defined local roles"
        .Switch = "List roles"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        ' List roles has no sub-collection and runs on double-click, but unlike Help and Quit it
        ' is not flagged as a leaf.
        .ExecuteOnDBLClick = True
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Remove account"
        .Description = "Removes an account from a local role"
        .Switch = "Remove"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .SubCommandsCollection = Initialize_NTDSUtility_Local_Roles_Add_Data.InitializeNTDSUtilityLocalRolesAddData()
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Show role"
        .Description = "Show local role members"
        .Switch = "Show role"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        ' Show role takes a single Role argument from its own builder.
        .SubCommandsCollection = Initialize_NTDSUtility_Local_Roles_Show_Role_Data.InitializeNTDSUtilityLocalRolesShowRoleData()
      End With
      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "Help"
        .Switch = "Help"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .ExecuteOnDBLClick = True
        .IsLeaf = True
      End With

      index_ += 1
      ReDim Preserve .Item(index_)
      With .Item(index_)
        .DisplayName = "<-Quit<"
        .Switch = "Quit"
        .SyntaxPosition = globalNextSyntaxPosition_
        .Index = index_
        .ExecuteOnDBLClick = True
        .IsLeaf = True

      End With
      ' Count becomes 8, covering indexes 0 through 7.
      .Count = index_ + 1
      ' Undoes the raise so the caller's positions are unaffected.
      globalNextSyntaxPosition_ -= 1
    End With
  End Function
End Module
