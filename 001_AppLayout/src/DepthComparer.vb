''' <summary>
''' Orders NodeGraph instances by descending Scale, so sorting puts the largest Scale first and
''' leaves equal Scales as ties.
''' </summary>
Public Class DepthComparer
    Implements System.Collections.Generic.IComparer(Of NodeGraph)

    Public Function Compare(ByVal x As NodeGraph, ByVal y As NodeGraph) As Integer Implements System.Collections.Generic.IComparer(Of NodeGraph).Compare
        If x.Scale = y.Scale Then
            Return 0
        ElseIf x.Scale < y.Scale Then
            Return 1
        Else
            Return -1
        End If

    End Function
End Class
