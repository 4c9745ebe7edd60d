' Fills, in place, the two-entry sub-list that sits in the global tree
' ADCommandsVirtualListviewTrEE_ at item parentIndeX_, sub-item 1, sub-item 0. It labels the two
' entries "Single" and "Multiple" and calls InitializeDSGETComputerSingle and then
' InitializeDSGETComputerMultiple with the same parentIndeX_ to build each branch. The item array
' is created before any entry is written or either helper runs.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars

Module DSGET_Computer_Declarations
	
		''' <summary>
		''' The tree must already reach SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
		''' for this parentIndeX_; otherwise the first index access fails.
		''' </summary>
		Public Function InitializeDSGETcomputer(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

			' Count 2 matches the two-slot array created below (upper bound 1).
			ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 2
                ' These flags are the reverse of a leaf option list: IsEndOfBranch False marks
                ' this level as a branch whose entries open further lists.
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = False
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "DGET Computer"

                ' Assigning a fresh array replaces any items already at this level, so whatever
                ' was there before is discarded.
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(1) {}
	
				'single ----------
				
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "Single"
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
                ' Both entries share SyntaxPosition 3, because only one of the two branches is
                ' chosen at a time.
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 3
				'================
                InitializeDSGETComputerSingle(parentIndeX_)
				'================

				
				'Multiple ------------------------------
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "Multiple"
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
                ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 3

				'================
                InitializeDSGETComputerMultiple(parentIndeX_)
				'================
		End Function

End Module
