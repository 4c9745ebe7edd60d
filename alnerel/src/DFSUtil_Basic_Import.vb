' Builds a choice between the "Name space" and "Blob size" entries, each holding its child option
' list. Unlike the leaf builders, it leaves IsEndOfBranch unset and sets
' ExtractDataOfSelectedItemOnly to True.
Option Strict Off
Option Explicit On

Module DFSUtil_Basic_Import
	
	Public Function InietializeDFSUtilBasicImportData() As MyCommandItemCollection
		
		Dim ItemColl As MyCommandItemCollection
		ItemColl.ExtractDataOfSelectedItemOnly = True
		ItemColl.CurrentlySelectedItemIndex = -1
		Dim i As Integer
		
		i = -1
		
		' Raised before the child builders run, since each reads globalNextSyntaxPosition_ as its
		' start. Both branches share one position.
		globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
		i = i + 1
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i).DisplayName = "Name space"
		ItemColl.Item(i).SyntaxPosition = globalNextSyntaxPosition_
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SubCommandsCollection = InietializeDFSUtilBasicImportNameSpaceData
		
		i = i + 1
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i).DisplayName = "Blob size"
		ItemColl.Item(i).Description = "Show approximate size of AD Blob for an import file"
		ItemColl.Item(i).SyntaxPosition = globalNextSyntaxPosition_
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SubCommandsCollection = InietializeDFSUtilBasicImportBlobSizeData
		
		' Lowering the counter undoes the raise above, so builders run later see the value the
		' caller set; the two changes must stay paired.
		globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1
		
		ItemColl.Count = i + 1
		
		InietializeDFSUtilBasicImportData = ItemColl
		
	End Function
	
End Module
