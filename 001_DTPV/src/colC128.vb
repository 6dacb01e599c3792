''' <summary>
''' Collection of C128 entries used by BarCode128: Item is 1-based in the order of Add (or by key),
''' For Each runs in that order.
''' </summary>
Friend Class colC128
    Implements IEnumerable

    Private mCol As New Collection

    Public Function Add(ByRef Key As String, Optional ByRef sKey As String = "") As C128
        Dim objNewMember As New C128
        If Len(sKey) = 0 Then
            mCol.Add(objNewMember)
        Else
            mCol.Add(objNewMember, sKey)
        End If
        Return objNewMember
    End Function

    Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As C128
        Get
            Return mCol.Item(vntIndexKey)
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mCol.Count
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mCol.GetEnumerator
    End Function
End Class
