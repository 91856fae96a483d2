''' <summary>
''' Serializable table for one steel grade. Parallel lists pair thickness ranges with the yield
''' strength fy and, separately, with the ultimate strength fu. Clear empties every list and the
''' grade name.
''' </summary>
<Serializable> Public Class CSteelTable
    Public Property SteelGrade As String
    Public Property tmin_fy As New List(Of Double)
    Public Property tmax_fy As New List(Of Double)
    Public Property fy As New List(Of Double)
    Public Property tmin_fu As New List(Of Double)
    Public Property tmax_fu As New List(Of Double)
    Public Property fu As New List(Of Double)
    Public Sub Clear()
        _SteelGrade = ""
        _tmin_fy.Clear()
        _tmax_fy.Clear()
        _fy.Clear()
        _tmin_fu.Clear()
        _tmax_fu.Clear()
        _fu.Clear()
    End Sub
End Class
