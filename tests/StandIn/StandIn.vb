''' <summary>
''' Stands in for the program that XPModLoader starts: logs "name [base folder]" as the device's
''' stand-in programs log their starts.
''' </summary>
Module StandIn

    Sub Main()
        IO.File.AppendAllText("/tmp/device-starts.log", IO.Path.GetFileName(Reflection.Assembly.GetExecutingAssembly().Location) & " [" & AppDomain.CurrentDomain.BaseDirectory & "]" & vbLf)
    End Sub

End Module
