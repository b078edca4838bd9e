' Stand-in for the device: the soft keyboard and the screen rotation of Microsoft.WindowsCE.Forms.
Namespace Global.Microsoft.WindowsCE.Forms

    Public Enum ScreenOrientation
        Angle0 = 0
        Angle90 = 90
        Angle180 = 180
        Angle270 = 270
    End Enum

    ''' <summary>
    ''' The screen's rotation, held here as the device would hold it.
    ''' </summary>
    Public NotInheritable Class SystemSettings
        Private Shared myOrientation As ScreenOrientation = ScreenOrientation.Angle0

        Public Shared Property ScreenOrientation() As ScreenOrientation
            Get
                Return myOrientation
            End Get
            Set(ByVal value As ScreenOrientation)
                myOrientation = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The soft keyboard. Enabled says whether it is up.
    ''' </summary>
    Public Class InputPanel
        Inherits System.ComponentModel.Component

        Public Property Enabled() As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
