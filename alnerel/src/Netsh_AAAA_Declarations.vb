Option Strict Off
Option Explicit On

Module Netsh_AAAA_Declarations
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	' Initializes data for Netsh AAAA
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Public Function InitializeNetshAAAAData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
		
		'
		'    Netsh Commands Virtual Listview TrEE [ <strong>0/0</strong> ]
		' ÀÄ<strong>0 Netsh Aaaa</strong>
		'    ³
		'    ³----<strong>0 Dump</strong>
		'    ³        ÀÄ<strong>Output To File </strong> <u>(TextValue)</u> <u>(+ &quot; &gt; &quot;)</u>
		'    ³        ÀÄ<strong>Help </strong> <u>(+ &quot; /? &quot;)</u>
		'    ³----<strong>1 Set</strong>
		'    ³        ÀÄ<strong>0 Configuration </strong> <u>(+ &quot;Config &quot;)</u>
		'    ³                ÀÄ<strong>Data Block File </strong> <u>(TextValue)</u> sx1 <u>(+ &quot; blob=&quot;)</u>
		'    ³                ÀÄ<strong>Type </strong> <u>(+&quot;type=&quot;)</u>
		'    ³                ÀÄ<strong>Help </strong> <u>(+ &quot; /? &quot;)</u>
		'    ³----<strong>2 Show</strong>
		
		With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0) '0   -  Netsh    AAAA
			
			' This writes in place into NetCommandsVirtualListviewTrEE_, so the slot parentIndeX_
			' and its SubCommandsCollection.Item(0) must already exist.
			With .SubCommandsCollection '1
				.ExtractDataOfSelectedItemOnly = True
				.CurrentlySelectedItemIndex = -1
				' ReDim without Preserve clears every child, so it must run before the Set and
				' Show initializers below fill their branches.
				ReDim .Item(2)
				.Count = 3
				
				'  Netsh AAAA Dump
				.Item(0).DisplayName = "Dump"
				.Item(0).Switch = "dump"
				.Item(0).ExecuteOnDBLClick = True
				.Item(0).SubCommandsCollection = InitializeNetshAAAADumpData()
				' Dump, Set and Show all share position 3 because they are alternatives, and only
				' the selected one supplies its data.
				.Item(0).SyntaxPosition = 3
				.Item(0).Index = 0
				
				'  Netsh AAAA Set
				.Item(1).DisplayName = "Set"
				.Item(1).Switch = "set"
				.Item(1).SyntaxPosition = 3
				.Item(1).Index = 1
				'    =====================Netsh AAAA Set
				'    Netsh AAAA Set
				' ÀÄ<strong>Configuration </strong> <u>(+ &quot;Config &quot;)</u>
				'         ÀÄ<strong>Data Block File </strong> <u>(TextValue)</u> <u>(+ &quot; blob=&quot;)</u>
				'         ÀÄ<strong>Type </strong> <u>(+ &quot;type=&quot;)</u>
				InitializeNetshAAAASetData(parentIndeX_)
				
				'  Netsh AAAA Show
				.Item(2).DisplayName = "Show"
				.Item(2).Switch = "show"
				.Item(2).SyntaxPosition = 3
				.Item(2).Index = 2
				
				'    =====================Netsh AAAA Show
				InitializeNetshAAAAShowData(parentIndeX_)
				
			End With '2
			
		End With '0/0
		
	End Function
End Module
