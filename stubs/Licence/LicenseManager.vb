' Stand-in for the licence server. It always refuses: nothing is registered and no key passes.
Namespace Global

    Public NotInheritable Class LicenseManager

        Public Shared Function CheckIfRegistered() As Boolean
            Return False
        End Function

        Public Shared ReadOnly Property IsRegistered() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared Function AuthenticateKey(ByVal key As String, ByVal online As Boolean) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' The server accepts no registration, so nothing is stored.
        ''' </summary>
        Public Shared Sub Register(ByVal key As String)
        End Sub

    End Class

End Namespace
