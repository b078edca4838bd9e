' Stand-in for the device: the G-sensor of GSensorSDK.
Namespace Global.GSensorSDK

    Public Structure GVector
        Public X As Double
        Public Y As Double
        Public Z As Double
    End Structure

    Public Class HTCGSensor
        Implements IDisposable

        ''' <summary>
        ''' What every sensor reads; a test may set it. Flat, 0 on each axis, by default.
        ''' </summary>
        Public Shared Vector As GVector

        Public Function GetGVector() As GVector
            Return Vector
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
