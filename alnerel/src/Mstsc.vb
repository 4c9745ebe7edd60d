''' <summary>
''' Builds the top-level choice list for the mstsc command from four sibling items: connect, edit,
''' migrate and a final Help item with /?. Of these, connect and edit hang a child collection built
''' by another initializer. The shared counter globalNextSyntaxPosition_ is raised once here, and
''' the value becomes the SyntaxPosition of every sibling. Child initializers raise the same
''' counter, so it is set back to the saved value before each sibling is written, letting every
''' child branch start numbering from the same base.
''' </summary>
Friend Module Mstsc

    Public Function InitializeMstscData() As MyCommandItemCollection
        With InitializeMstscData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim arrayItemIndex As Integer = -1
            Dim itemSyntaxPos As Integer
            ' Taking the next value from the shared counter places this list one level below
            ' whatever was built before it; entering with 3 gives SyntaxPosition 4 to every item
            ' here.
            globalNextSyntaxPosition_ += 1
            itemSyntaxPos = globalNextSyntaxPosition_
            arrayItemIndex += 1
            globalNextSyntaxPosition_ = itemSyntaxPos
            ' ReDim Preserve grows the array by one slot and keeps the items already written, so
            ' the index must rise before each ReDim.
            ReDim Preserve .Item(arrayItemIndex)
            'start writing the command string
            .Item(arrayItemIndex).DisplayName = "connect"
            .Item(arrayItemIndex).FullName = "connect to terminal servers or other remote computers"
            .Item(arrayItemIndex).SyntaxPosition = itemSyntaxPos

            .Item(arrayItemIndex).Index = arrayItemIndex
            .Item(arrayItemIndex).ExecuteOnDBLClick = True
            .Item(arrayItemIndex).SubCommandsCollection = InitializeMstscConnectData()
            'end writing the command string
            arrayItemIndex += 1
            globalNextSyntaxPosition_ = itemSyntaxPos
            ReDim Preserve .Item(arrayItemIndex)
            'start writing the command string
            .Item(arrayItemIndex).DisplayName = "edit"
            .Item(arrayItemIndex).FullName = "edit an existing Remote Desktop Connection (.rdp) configuration file"
            .Item(arrayItemIndex).SyntaxPosition = itemSyntaxPos
            .Item(arrayItemIndex).Switch = "/edit"
            .Item(arrayItemIndex).Index = arrayItemIndex
            ' With the counter at 4, InitializeMstscEditData raises it to 5 and gives its single
            ' file item SyntaxPosition 6, leaving the counter at 5; the reset before the next
            ' sibling undoes that.
            .Item(arrayItemIndex).SubCommandsCollection = InitializeMstscEditData()
            'end writing the command string
            arrayItemIndex += 1
            globalNextSyntaxPosition_ = itemSyntaxPos
            ReDim Preserve .Item(arrayItemIndex)
            'start writing the command string
            .Item(arrayItemIndex).DisplayName = "migrate"
            .Item(arrayItemIndex).FullName = "migrate legacy connection files that were created with Client Connection Manager to new .rdp connection files"
            .Item(arrayItemIndex).SyntaxPosition = itemSyntaxPos
            .Item(arrayItemIndex).Switch = "/migrate"
            .Item(arrayItemIndex).Index = arrayItemIndex
            .Item(arrayItemIndex).ExecuteOnDBLClick = True
            'end writing the command string
            arrayItemIndex += 1
            globalNextSyntaxPosition_ = itemSyntaxPos
            ReDim Preserve .Item(arrayItemIndex)
            'start writing the command string
            .Item(arrayItemIndex).DisplayName = "Help"
            .Item(arrayItemIndex).SyntaxPosition = itemSyntaxPos
            .Item(arrayItemIndex).Switch = "/?"
            .Item(arrayItemIndex).Index = arrayItemIndex
            .Item(arrayItemIndex).ExecuteOnDBLClick = True
            'end writing the command string
            .Count = arrayItemIndex + 1
        End With
    End Function
End Module
