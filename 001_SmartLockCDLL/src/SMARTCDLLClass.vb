Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey

Public Class SMARTCDLLClass
    
    Private WithEvents TimerMove As System.Windows.Forms.Timer

    ''' <summary>
    ''' Each call creates a new Windows Forms timer that raises Tick every 5000 ms. Tick runs on the
    ''' creating thread, and only while that thread pumps messages.
    ''' </summary>
    Sub atimer()
        TimerMove = New System.Windows.Forms.Timer()
        With TimerMove
            AddHandler TimerMove.Tick, AddressOf Me.TimerMove_Tick
            .Interval = 5000
            .Enabled = True
            .Start()
        End With
    End Sub


    Sub TimerMove_Tick(ByVal s As System.Object, ByVal e As System.EventArgs)
        Dim b As Integer
        b = 1
    End Sub

End Class
