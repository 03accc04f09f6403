''' <summary>
''' ローテーターの状態。位置(度)は最後の目標へ一定の速さ dblRate(度/秒)で動く。
''' </summary>
Public Class Rotator

    Public Const dblRate As Double = 6.0
    Public dblAzMax As Double = 360.0
    Private dblAz, dblEl, dblAzT, dblElT As Double
    Private datLast As DateTime = DateTime.UtcNow

    Public Sub New(ByVal az As Double, ByVal el As Double)
        dblAz = az : dblEl = el : dblAzT = az : dblElT = el
    End Sub

    Private Sub Update()
        Dim dblD As Double = (DateTime.UtcNow - datLast).TotalSeconds * dblRate
        datLast = DateTime.UtcNow
        dblAz = Toward(dblAz, dblAzT, dblD)
        dblEl = Toward(dblEl, dblElT, dblD)
    End Sub

    Private Shared Function Toward(ByVal x As Double, ByVal t As Double, ByVal d As Double) As Double
        If Math.Abs(t - x) <= d Then Return t
        Return x + Math.Sign(t - x) * d
    End Function

    Public Sub SetTarget(ByVal az As Double, ByVal el As Double)
        Update()
        dblAzT = Math.Min(Math.Max(az, 0.0), dblAzMax)
        dblElT = Math.Min(Math.Max(el, 0.0), 180.0)
    End Sub

    Public Sub StopHere()
        Update()
        dblAzT = dblAz : dblElT = dblEl
    End Sub

    Public ReadOnly Property Az As Integer
        Get
            Update()
            Return CInt(Math.Round(dblAz))
        End Get
    End Property

    Public ReadOnly Property El As Integer
        Get
            Update()
            Return CInt(Math.Round(dblEl))
        End Get
    End Property

End Class
