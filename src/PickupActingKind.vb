''' <summary>
''' Three states, Pickup, Acting and Complete, numbered 0, 1 and 2 in declared order.
''' </summary>
Public Enum PickupActingKind
    Pickup
    Acting
    Complete
End Enum
