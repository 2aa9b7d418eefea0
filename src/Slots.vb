' The slot memory, which the programs of the system write: one Single per slot, at offset Slot * 4,
' in a file in the temp folder that each program maps. A slot never written reads 0.
Module Slots
    Public Const SlotCount As Integer = 1000
    Public ReadOnly SlotMemory As MemoryMappedViewAccessor = MemoryMappedFile.CreateFromFile( _
        Path.Combine(Path.GetTempPath, "SlotsMemory"), FileMode.OpenOrCreate, Nothing, SlotCount * 4).CreateViewAccessor()

    Function ReadSlot(ByVal Slot As Integer) As Single
        Return SlotMemory.ReadSingle(Slot * 4)
    End Function
End Module
