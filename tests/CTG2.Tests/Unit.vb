Imports CTG2

Public Module Unit
    ''' <summary>Starts a stand-in unit and connects the program to it as frmDiscover and the connected start do.</summary>
    Public Function Connect() As StandInUnit
        Dim u As New StandInUnit()
        u.Start(0, 0, 0, 0)
        strCTG2Aaddress = "127.0.0.1" : strCTG2ADataPort = CStr(u.DataPort) : strCTG2AHTTPPort = CStr(u.HttpPort)
        strCTG2AMAC = u.MacText("-") : username = u.UserName : password = u.Password : u.Mac.CopyTo(byt64MACaddress, 0)
        strConnectStatus = "connected"
        UI.Run(Sub()
                   Forms.frmMain1.SaxComm = New FauxComm() With {.CommPort = strCTG2Aaddress, .NetworkPort = u.DataPort}
                   Forms.frmMain1.SaxComm.PortOpen = True
               End Sub)
        Return u
    End Function
End Module
