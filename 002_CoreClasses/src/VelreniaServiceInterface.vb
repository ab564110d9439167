''' <summary>
''' Contract with only Start and Stop methods; Stop is bracketed because it is a reserved word in
''' Visual Basic.
''' </summary>
Public Interface VelreniaServiceInterface

    Sub Start()
    Sub [Stop]()

End Interface
