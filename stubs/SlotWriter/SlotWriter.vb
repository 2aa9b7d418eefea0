' Stand-in for the programs of the system that write slots: "SlotWriter 1 123" writes 123 into
' slot 1 of the slot memory, through the layout that src/Slots.vb holds.
Module SlotWriter
    Sub Main(ByVal Args As String())
        SlotMemory.Write(CInt(Args(0)) * 4, CSng(Args(1)))
    End Sub
End Module
