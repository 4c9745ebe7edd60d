' Sets up the Set command's single child, Configuration, in the global tree under
' Item(parentIndeX_) > AAAA > Set, then passes control to InitializeNetshAAAASetConfigData to fill
' the level below it. InitializeNetshAAAAData calls this after setting the Set item's own fields,
' and the ReDim here replaces only Set's child array. The order matters: the Configuration slot
' has to exist before the config initializer writes beneath it.
Option Strict Off
Option Explicit On

Module Netsh_AAAA_Set_Declarations
	'****************************************************************************************
	'Initializes data for Netsh AAAA Set
	'****************************************************************************************
	Public Function InitializeNetshAAAASetData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
		'Netsh AAAA Set
		' ÀÄ<strong>Configuration </strong> <u>(+ &quot;Config &quot;)</u>
		'         ÀÄ<strong>Data Block File </strong> <u>(TextValue)</u> <u>(+ &quot; blob=&quot;)</u>
		'          ÀÄ<strong>Type </strong> <u>(+ &quot;type=&quot;)</u>
		'          ÀÄ<strong>Help </strong> <u>(+ &quot; /? &quot;)</u>
		ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)
		' Count = 1 matches the single slot that the ReDim to upper bound 0 just created; the two
		' have to agree if more children are added.
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 1
		' This branching level sets True, while the Configuration level below sets False.
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = False '      There are more subcommands
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1
		' These fields belong to the only child. Its Switch "Config" and SyntaxPosition 4 come
		' before the config entries, whose positions run from 5 to 7.
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).DisplayName = "Configuration"
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Switch = "Config"
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SyntaxPosition = 4
		' Index 0 matches the slot the item occupies.
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Index = 0
		
		
		'          ÀÄ<strong>Configuration </strong> <u>Netsh.Item(15).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)</u>
		'                  ÀÄ<strong>Data Block File </strong> <u>Netsh.Item(15).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)</u>
		'                  ÀÄ<strong>Type </strong> <u>NetCommandsVirtualListviewTrEE_.Item(15).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)</u>
		'                  ÀÄ<strong>Help </strong> <u>NetCommandsVirtualListviewTrEE_.Item(15).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)</u>
		InitializeNetshAAAASetConfigData(parentIndeX_)
		
	End Function
End Module
