' Stand-in for the device: battery level and owner name of Microsoft.WindowsMobile.Status.
Namespace Global.Microsoft.WindowsMobile.Status

    Public Enum BatteryLevel
        VeryLow = 0
        Low = 21
        Medium = 41
        High = 61
        VeryHigh = 81
    End Enum

    Public NotInheritable Class SystemState
        Private Shared myBattery As BatteryLevel = BatteryLevel.VeryHigh

        ''' <summary>
        ''' The battery's level; a test may set it.
        ''' </summary>
        Public Shared Property PowerBatteryStrength() As BatteryLevel
            Get
                Return myBattery
            End Get
            Set(ByVal value As BatteryLevel)
                myBattery = value
            End Set
        End Property

        ''' <summary>
        ''' The owner name, from HKCU ControlPanel\Owner, value Name, as the layout script writes it.
        ''' </summary>
        Public Shared ReadOnly Property OwnerName() As String
            Get
                Dim owner As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Owner", False)
                If owner Is Nothing Then Return ""
                Try
                    Return CStr(owner.GetValue("Name", ""))
                Finally
                    owner.Close()
                End Try
            End Get
        End Property
    End Class

End Namespace
