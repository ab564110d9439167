Class clsCollection
    Private vitems() As Object
    'often arrays are faster than collections but collections have another advantage
    'for adding and changing variables.  Even thought this is only vb, esp. buildings
    'will be added and subtracted in midstream, therefore, I say the collection
    'is worth the effort
    Private lenght As Int16

    Public Sub New()
        Initiate()
    End Sub

    Default Public Property Item(ByVal index As Int16) As Object
        Get
            ' A bad index returns Nothing instead of raising an error.
            On Error Resume Next
            Item = vitems(index)
        End Get
        Set(ByVal Value As Object)
            If IsReference(Value) And Not TypeOf Value Is String Then
                On Error Resume Next
                Call Assign(index, Value)
            Else
                On Error Resume Next
                Call Assign(index, Value)
            End If
        End Set
    End Property

    Public Sub Clear()
        'this clears a collection
        On Error Resume Next
        vitems = Nothing
        lenght = 0
    End Sub

    Public Sub Add(ByRef Value As Object, Optional ByRef before As Int16 = Nothing)
        On Error Resume Next
        'adds a new element to the collection
        lenght += 1
        ' The upper bound equals the count because items are kept at 1 to lenght.
        ReDim Preserve vitems(lenght)
        ' Before defaults to 0, so 0 means append and an insert at slot 0 is never done.
        If before = Nothing Then
            vitems(lenght) = Value
        Else
            Dim i As Int16
            ' Working from the top down means each item is copied before its slot is overwritten.
            For i = lenght To before + 1 Step -1
                vitems(i) = vitems(i - 1) 'whats in the collection before
            Next i
            vitems(before) = Value 'the item
        End If
    End Sub
    Public Sub Remove(ByRef index As Int16)
        On Error Resume Next
        'removes an item from the collection
        If lenght >= index Then
            Dim i As Int16
            For i = index To lenght
                vitems(i) = vitems(i + 1) 'so what's in the collection before is the same
            Next i
            'array one too long remove this
            lenght -= 1
            ReDim Preserve vitems(lenght)
        End If
    End Sub

    Public Function Count() As Int16
        Count = lenght
    End Function

    Private Sub Assign(ByRef index As Int16, ByRef Value As Object)
        On Error Resume Next
        ' Only slots up to lenght can be replaced, and higher indexes are silently ignored.
        If lenght + 1 > index Then
            vitems(index) = Value
        End If
    End Sub
    Private Sub Initiate()
        lenght = 0
    End Sub
    Private Sub Terminate()
        vitems = Nothing
        lenght = 0
    End Sub

    Public Function CollectionSize() As String
        'i do this only when doing demo
        Dim i As Int16
        Dim CSize As String
        CSize = ""
        On Error Resume Next
        For i = 1 To lenght
            ' This sums each item's text length, so "ab" and "cde" give "5".
            CSize = CStr(Val(CSize) + Len(vitems(i)))
        Next i
        CollectionSize = CSize
    End Function

End Class
