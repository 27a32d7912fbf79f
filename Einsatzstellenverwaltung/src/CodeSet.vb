''' <summary>
''' CodeSet names two codes; CodeSetAllowed repeats both with values 0 and 1, then adds a third
''' member with value 2.
''' </summary>
Public Enum CodeSet
    CodeA
    CodeB
End Enum

Public Enum CodeSetAllowed
    CodeA
    CodeB
    CodeAorB
End Enum
