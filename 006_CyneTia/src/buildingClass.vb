Class buildingClass
    Public X, Y As Int16
    Public status As Int16 'will hold on to current percentage building
    Public buildingType As Int16 'will hold on to what building it is
    Public health As Int16 'will hold the building's health
    Sub moveBuilding()
        ' Each call moves the building 3 units down the screen.
        Y += CShort(3)
    End Sub
End Class
