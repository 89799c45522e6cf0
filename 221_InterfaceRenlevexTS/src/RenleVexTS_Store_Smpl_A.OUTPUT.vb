Partial Public Class RenleVexTS_Store_Smpl_A
    Inherits System.Windows.Forms.UserControl
    Implements InterfacesAndClasses2.ModuleFilter.IModule

    '*************************************************************************************************************
    '***** Definitionen für speziellen Protokollteil *************************************************************
    '*
    '* seit 2100(C3) sind die Rasterzeiten in einem feldbusbezogenen Hausdatenbankfeld "WatchDogTime"
    '* als sec*100 abzulegen 
    Private HVUF3O2JM3 As InterfacesAndClasses.HouseBaseAccess
    Private zXwFHMEbuO As Object
    Private nvMFEjbm4o As Integer
    Private tJAFXIGVV8 As Boolean
    '* Protokollspezifische Angaben, die unbedingt erforderlich sind *********************************************
    '* Diese Felder sind dynamisch, d.h. sie verändern ihre Werte 
    Private msIFcQfeQZ As Integer
    Private enAFSg7P6k As Integer
    Private T41FbDxrMY As Integer
    Private GSXF2yK1cG As Integer
    Private pofFyTjat4 As System.UInt16
    Private mBnFIhOktV As System.UInt16
    Private oISFsWLmBT As System.UInt16
    Private RkWF6iAKtW As System.UInt16
    Private fYgF5RMEK7 As System.UInt16
    Private dY2FxZZDwv As System.UInt16
    Private VyxFtj3tN7 As String
    Private XCbFAsQPkF As Integer
    Private OZvFwIqtQh As Integer
    Private wwvFNpVjWH As Integer
    Private p2IFYvUQCR As Byte
    Private zcVFJvyjLN As Byte
    Private kBwF0Tnvf1 As Boolean
    '*****************************************************************************************************************
    '*****  Definitionen, die generell einer Layer2 Schnittstelle angepaßt sind *************************************
    '*
    Private Shared ixJFdCsRyJ As New InterfacesAndClasses.ErrorPointer("RenleVexTS_Store_Smpl_A")
#Region "Windows Form Designer generated code "
    Friend WithEvents TxRegister As System.Windows.Forms.Label
    Friend WithEvents LedRegErr As InterfacesAndClasses.LED
    Friend WithEvents Ads1 As System.Windows.Forms.Label
    Friend WithEvents FileSystemWatchTimer As System.Windows.Forms.Timer
#End Region
    '** Start der Schnittstelle *****************************************************************************************************
    Public Sub Start(ByVal HouseBasePath As String, ByRef ComInterface As Object) Implements InterfacesAndClasses2.ModuleFilter.IModule.Start
        ' The error pointer is Shared, so every instance of this panel uses the same one. It is
        ' started outside the Try, so a failure here is not reported through it.
        ixJFdCsRyJ.Start()
        Try
            HVUF3O2JM3 = New InterfacesAndClasses.HouseBaseAccess(HouseBasePath)
            zXwFHMEbuO = ComInterface
            DBName.Text = System.IO.Path.GetFileName(HouseBasePath)
            ' This strips the house base root from the front of the path. It relies on
            ' HouseBasePath beginning with GlobalParameters.HousBaseRoot.
            DBPath.Text = Mid(HouseBasePath, InterfacesAndClasses.GlobalParameters.HousBaseRoot.Length + 1)
            DBAttributes.Text = HVUF3O2JM3.ListAll()
            Title.Text = HVUF3O2JM3.ReadText("Title", DBName.Text)
            VyxFtj3tN7 = HVUF3O2JM3.ReadText("Address", "1A1")
            Ads1.Text = VyxFtj3tN7
            XCbFAsQPkF = CInt(Val(Mid(VyxFtj3tN7, 1, 1)))
            If XCbFAsQPkF > 2 Or XCbFAsQPkF < 1 Then
                Ads1.BackColor = Color.Red
            End If
            ' The line, group and channel are made zero-based here, before they are used in the
            ' register formulas.
            XCbFAsQPkF = XCbFAsQPkF - 1
            OZvFwIqtQh = InStr("ABCDEFGH", Mid(VyxFtj3tN7.ToUpper(), 2, 1))
            If OZvFwIqtQh < 1 Then
                Ads1.BackColor = Color.Red
            End If
            OZvFwIqtQh = OZvFwIqtQh - 1
            wwvFNpVjWH = CInt(Val(Mid(VyxFtj3tN7, 3)))
            If wwvFNpVjWH > 16 Or wwvFNpVjWH < 1 Then
                Ads1.BackColor = Color.Red
            End If
            wwvFNpVjWH = wwvFNpVjWH - 1
            msIFcQfeQZ = 257 + 8 * OZvFwIqtQh + 64 * XCbFAsQPkF
            enAFSg7P6k = 513 + wwvFNpVjWH + 8 * OZvFwIqtQh + 56 * XCbFAsQPkF
            T41FbDxrMY = 6557 + 8 * OZvFwIqtQh + 64 * XCbFAsQPkF
            GSXF2yK1cG = 6558 + 8 * OZvFwIqtQh + 64 * XCbFAsQPkF
            ' For channel 4, the bit numbers are 8, 9 and 4. This gives mask out &H0100, mask in
            ' &H0200 and bit &H0010.
            RkWF6iAKtW = CUShort(wwvFNpVjWH * 2)
            fYgF5RMEK7 = CUShort(wwvFNpVjWH * 2 + 1)
            dY2FxZZDwv = CUShort(wwvFNpVjWH)
            pofFyTjat4 = CUShort(1 << RkWF6iAKtW)
            mBnFIhOktV = CUShort(1 << fYgF5RMEK7)
            oISFsWLmBT = CUShort(1 << dY2FxZZDwv)
            TxRegister.Text = "OR: " & msIFcQfeQZ & "  TR: " & enAFSg7P6k & "  GR out: " & T41FbDxrMY & "  GR in: " & GSXF2yK1cG & _
                "  Mask out: &H" & Hex(pofFyTjat4).PadLeft(4, "0"c) & "  Mask in: &H" & Hex(mBnFIhOktV).PadLeft(4, "0"c) & _
                "  Bit: &H" & Hex(oISFsWLmBT).PadLeft(4, "0"c)
            ' OR and TR share the same receive callback. A failed registration only lights
            ' LedRegErr, and Start continues.
            If Not zXwFHMEbuO.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_OR, msIFcQfeQZ, New RecDeleg(AddressOf RecieveProto)) Then
                LedRegErr.LEDValue = True
            End If
            If Not zXwFHMEbuO.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_TR, enAFSg7P6k, New RecDeleg(AddressOf RecieveProto)) Then
                LedRegErr.LEDValue = True
            End If
            ' This asks for the current values of the registers that were just registered.
            zXwFHMEbuO.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_OR, msIFcQfeQZ)
            zXwFHMEbuO.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_TR, enAFSg7P6k)
            tJAFXIGVV8 = HVUF3O2JM3.ReadBooleanText("Simulation", "0")
            ' The header says WatchDogTime is stored as seconds*100, so 150 means 1.5 s. A missing
            ' field gives 0.
            nvMFEjbm4o = CInt(Val(HVUF3O2JM3.ReadText("WatchDogTime", "0")))
            FileSystemWatcher.Path = HVUF3O2JM3.HauseBasePath
            FileSystemWatcher.EnableRaisingEvents = True
            FileSystemWatchTimer.Interval = 2000
            FileSystemWatchTimer.Start()
            ' Int(Rnd()*30) is 0-29, so the interval lies between 70000 and 99000 ms. The timer is
            ' not started here.
            BusUpdateTimerUD.Interval = CInt((70.0F + Int(Rnd() * 30.0F)) * 1000.0F)
        Catch ex As Exception
            ' Any failing step ends Start there, and the steps after it are skipped.
            ixJFdCsRyJ.RaiseError("Start", Err.Number, ex.ToString(), ex.Source)
        End Try
    End Sub
    '*****************************************************************************************************
#Region "IInterface"
#End Region
#Region "IComModul - neu"
    ''' <summary>
    ''' This sends one out pulse when p2IFYvUQCR is 0. The pulse sets the channel bit in GR out,
    ''' then writes 0 under the same mask, so only that bit is cleared again.
    ''' </summary>
    Private Sub VBm16dg74R()
        If p2IFYvUQCR = 0 And kBwF0Tnvf1 = False Then
            '    Raus (Out off streight)
            LedOut.LEDValue = True
            ' kBwF0Tnvf1 is set before sending and is not cleared in this method. Until something
            ' resets it, the other pulse methods do nothing.
            kBwF0Tnvf1 = True
            '******* Send Record *********************************************************************************************
            zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, T41FbDxrMY, 1 << dY2FxZZDwv, oISFsWLmBT)
            '*****************************************************************************************************************
            zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, T41FbDxrMY, 0, oISFsWLmBT)
            LedOut.LEDValue = False
        End If
    End Sub
    '*****************************************************************************************************
    Private Sub NdU15Z3wft()
        ' This is the same pulse as above, but on GR in and gated by zcVFJvyjLN instead.
        If zcVFJvyjLN = 0 And kBwF0Tnvf1 = False Then
            '    Raus (Out off streight)
            LedOut.LEDValue = True
            kBwF0Tnvf1 = True
            '******* Send Record *********************************************************************************************
            zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GSXF2yK1cG, 1 << dY2FxZZDwv, oISFsWLmBT)
            '*****************************************************************************************************************
            zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GSXF2yK1cG, 0, oISFsWLmBT)
            LedOut.LEDValue = False
        End If
    End Sub
    ''' <summary>
    ''' Both bits are set first, out then in, and cleared only afterwards. This way the two pulses
    ''' overlap.
    ''' </summary>
    Private Sub lSZ1xGFOWh()
        If kBwF0Tnvf1 = False Then
            '    Rein + raus ()
            LedOut.LEDValue = True
            kBwF0Tnvf1 = True
            '
            '******* Send Record *********************************************************************************************
            '   Raus
            zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, T41FbDxrMY, 1 << dY2FxZZDwv, oISFsWLmBT)
            '   Rein
            zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GSXF2yK1cG, 1 << dY2FxZZDwv, oISFsWLmBT)
            '*****************************************************************************************************************
            '   Raus
            zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, T41FbDxrMY, 0, oISFsWLmBT)
            '   Rein
            zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GSXF2yK1cG, 0, oISFsWLmBT)
            LedOut.LEDValue = False
        End If
    End Sub
    ''' <summary>
    ''' The out pulse is sent only when p2IFYvUQCR &gt; 0, and the in pulse only when zcVFJvyjLN
    ''' &gt; 0. Either, both or neither may go out.
    ''' </summary>
    Private Sub wDo1t58HRq()
        If kBwF0Tnvf1 = False Then
            '    2 x Raus (overtake / kein OK)
            If p2IFYvUQCR > 0 Then
                LedOut.LEDValue = True
                kBwF0Tnvf1 = True
                '
                '******* Send Record *********************************************************************************************
                '   Raus
                zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, T41FbDxrMY, 1 << dY2FxZZDwv, oISFsWLmBT)
                '*****************************************************************************************************************
                '   Raus
                zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, T41FbDxrMY, 0, oISFsWLmBT)
                LedOut.LEDValue = False
            End If
            '
            '    Rein + Raus (OK)
            If zcVFJvyjLN > 0 Then
                LedOut.LEDValue = True
                '******* Send Record *********************************************************************************************
                '   Rein
                zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GSXF2yK1cG, 1 << dY2FxZZDwv, oISFsWLmBT)
                '*****************************************************************************************************************
                '   Rein
                zXwFHMEbuO.WriteRegister(RenleVexTS_Interface.e_Regtype.Reg_GR, GSXF2yK1cG, 0, oISFsWLmBT)
                LedOut.LEDValue = False
            End If
        End If
    End Sub
#End Region
End Class
