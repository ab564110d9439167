Namespace GenCode128
''' <summary>
''' Two code set values; CodeA has underlying value 0 and CodeB 1.
''' </summary>
Public Enum CodeSet
    CodeA
    CodeB

End Enum
End Namespace
