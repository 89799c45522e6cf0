' Reads the module's settings and wires up its sensor inputs when the host calls Start through
' IModule. Two house-base handles are opened on the given path, and the host's COM interface
' object is kept for later calls. When the house base does not flag simulation mode, seven
' configuration nodes under the base path are opened and their constants, parameters, triggers and
' sun intensity values are loaded. Seven sensor registers are then bound to their receive
' callbacks, and finally the calculation and display timers are started. The timers start last, so
' their handlers only run after every setting and register has been set up.
Imports InterfacesAndClasses
Imports InterfacesAndClasses2.ModuleFilter

Partial Public Class RenleVex_TS_Wetter_A
  Inherits System.Windows.Forms.UserControl
  Implements IModule

  'Parameter
  'HouseBasePath     RenleVex - Pfad
  'ComInterface      TWiCOMServer-Com-Interface
  Public Sub Start( _
    ByVal HouseBasePath As String, _
    ByRef ComInterface As Object) Implements IModule.Start

    ' Any exception below skips every later step and goes to ErrorContext.RaiseError. A failure while
    ' reading settings therefore leaves the registers unregistered and both timers stopped.
    Try

      'Renlevex - HouseBase
      HB = New HouseBaseAccess(HouseBasePath)
      ' OpenValueNodes runs right after HB is created and before anything else, so it sees an
      ' opened house base even if Start fails later in the Try.
      OpenValueNodes()

      'Konfigurations-House-Base
      HBKonfig = New HouseBaseAccess(HouseBasePath)

      '--- TwiCOMServer-Com-Interface als public Variable instanziieren
      TwiCOMServerCOMInterface = ComInterface

      ' When the Simulation flag reads true, the whole block is skipped: no constants or
      ' parameters are loaded, no registers are bound and neither timer starts, so the control
      ' stays idle.
      If Not HB.ReadBooleanText("System", "Simulation") Then

        '***** House-Base
        HBSimKonfig = New HouseBaseAccess(HBKonfig.HauseBasePath & "")
        ' The six sub-nodes sit under "Floats"; each handle below is paired with its own trigger
        ' object and its own group of parameters further down.
        HBSimFloatKonfig = New HouseBaseAccess(HBKonfig.HauseBasePath & "\Floats")
        HBSimFKIAKonfig = New HouseBaseAccess(HBKonfig.HauseBasePath & "\Floats\I A")
        HBSimFKVAKonfig = New HouseBaseAccess(HBKonfig.HauseBasePath & "\Floats\V A")
        HBSimFKSGAKonfig = New HouseBaseAccess(HBKonfig.HauseBasePath & "\Floats\SG A")
        HBSimFKSGDKonfig = New HouseBaseAccess(HBKonfig.HauseBasePath & "\Floats\SG D")
        HBSimFKDAIKonfig = New HouseBaseAccess(HBKonfig.HauseBasePath & "\Floats\A I")

        'Konstanten initialisieren
        RegelzeitSetBack = Val(HBSimKonfig.ReadText("V", "1.0"))
        ' Val parses the leading numeric text in invariant format and ignores the rest, so "3.15"
        ' gives 3.15 and "2.3E-02" gives 0.023, whatever the culture. Text with no leading number
        ' gives 0 instead of raising an error.
        RegelzeitSetBackNacht = Val(HBSimFloatKonfig.ReadText("V", "3.15"))
        WinkelGradalpha1 = Val(HBSimFKIAKonfig.ReadText("V", "2.3E-02"))
        WinkelGradalpha2 = Val(HBSimFKVAKonfig.ReadText("V", "2.0E-02"))
        ZeitabweichungRegelSchritt = Val(HBSimFKSGAKonfig.ReadText("V", "2.8"))
        BodenWaerme = Val(HBSimFKSGDKonfig.ReadText("V", "1.0E-02"))
        KonfigWert7 = Val(HBSimFKDAIKonfig.ReadText("V", "1.0"))

        ' Each of the seven nodes gets "Modul" = "Wetter_A" on every start, which overwrites
        ' whatever value was stored there before.
        HBSimKonfig.WriteText("Modul", "Wetter_A")
        HBSimFloatKonfig.WriteText("Modul", "Wetter_A")
        HBSimFKIAKonfig.WriteText("Modul", "Wetter_A")
        HBSimFKVAKonfig.WriteText("Modul", "Wetter_A")
        HBSimFKSGAKonfig.WriteText("Modul", "Wetter_A")
        HBSimFKSGDKonfig.WriteText("Modul", "Wetter_A")
        HBSimFKDAIKonfig.WriteText("Modul", "Wetter_A")

        ' The parameters follow a fixed pattern: group A1 to A6 has eight entries each, and group
        ' B1 to B7 has seven. Group number n maps to node n: 1 is the base node, 2 is Floats, 3 is
        ' I A, 4 is V A, 5 is SG A, 6 is SG D and 7 (B only) is A I. A new parameter must use the
        ' node of its group.
        InitParameter("ParamA1_1", HBSimKonfig, ParamA1_1)
        InitParameter("ParamA1_2", HBSimKonfig, ParamA1_2)
        InitParameter("ParamA1_3", HBSimKonfig, ParamA1_3)
        InitParameter("ParamA1_4", HBSimKonfig, ParamA1_4)
        InitParameter("ParamA1_5", HBSimKonfig, ParamA1_5)
        InitParameter("ParamA1_6", HBSimKonfig, ParamA1_6)
        InitParameter("ParamA1_7", HBSimKonfig, ParamA1_7)
        InitParameter("ParamA1_8", HBSimKonfig, ParamA1_8)
        InitParameter("ParamA2_1", HBSimFloatKonfig, ParamA2_1)
        InitParameter("ParamA2_2", HBSimFloatKonfig, ParamA2_2)
        InitParameter("ParamA2_3", HBSimFloatKonfig, ParamA2_3)
        InitParameter("ParamA2_4", HBSimFloatKonfig, ParamA2_4)
        InitParameter("ParamA2_5", HBSimFloatKonfig, ParamA2_5)
        InitParameter("ParamA2_6", HBSimFloatKonfig, ParamA2_6)
        InitParameter("ParamA2_7", HBSimFloatKonfig, ParamA2_7)
        InitParameter("ParamA2_8", HBSimFloatKonfig, ParamA2_8)
        InitParameter("ParamA3_1", HBSimFKIAKonfig, ParamA3_1)
        InitParameter("ParamA3_2", HBSimFKIAKonfig, ParamA3_2)
        InitParameter("ParamA3_3", HBSimFKIAKonfig, ParamA3_3)
        InitParameter("ParamA3_4", HBSimFKIAKonfig, ParamA3_4)
        InitParameter("ParamA3_5", HBSimFKIAKonfig, ParamA3_5)
        InitParameter("ParamA3_6", HBSimFKIAKonfig, ParamA3_6)
        InitParameter("ParamA3_7", HBSimFKIAKonfig, ParamA3_7)
        InitParameter("ParamA3_8", HBSimFKIAKonfig, ParamA3_8)
        InitParameter("ParamA4_1", HBSimFKVAKonfig, ParamA4_1)
        InitParameter("ParamA4_2", HBSimFKVAKonfig, ParamA4_2)
        InitParameter("ParamA4_3", HBSimFKVAKonfig, ParamA4_3)
        InitParameter("ParamA4_4", HBSimFKVAKonfig, ParamA4_4)
        InitParameter("ParamA4_5", HBSimFKVAKonfig, ParamA4_5)
        InitParameter("ParamA4_6", HBSimFKVAKonfig, ParamA4_6)
        InitParameter("ParamA4_7", HBSimFKVAKonfig, ParamA4_7)
        InitParameter("ParamA4_8", HBSimFKVAKonfig, ParamA4_8)
        InitParameter("ParamA5_1", HBSimFKSGAKonfig, ParamA5_1)
        InitParameter("ParamA5_2", HBSimFKSGAKonfig, ParamA5_2)
        InitParameter("ParamA5_3", HBSimFKSGAKonfig, ParamA5_3)
        InitParameter("ParamA5_4", HBSimFKSGAKonfig, ParamA5_4)
        InitParameter("ParamA5_5", HBSimFKSGAKonfig, ParamA5_5)
        InitParameter("ParamA5_6", HBSimFKSGAKonfig, ParamA5_6)
        InitParameter("ParamA5_7", HBSimFKSGAKonfig, ParamA5_7)
        InitParameter("ParamA5_8", HBSimFKSGAKonfig, ParamA5_8)
        InitParameter("ParamA6_1", HBSimFKSGDKonfig, ParamA6_1)
        InitParameter("ParamA6_2", HBSimFKSGDKonfig, ParamA6_2)
        InitParameter("ParamA6_3", HBSimFKSGDKonfig, ParamA6_3)
        InitParameter("ParamA6_4", HBSimFKSGDKonfig, ParamA6_4)
        InitParameter("ParamA6_5", HBSimFKSGDKonfig, ParamA6_5)
        InitParameter("ParamA6_6", HBSimFKSGDKonfig, ParamA6_6)
        InitParameter("ParamA6_7", HBSimFKSGDKonfig, ParamA6_7)
        InitParameter("ParamA6_8", HBSimFKSGDKonfig, ParamA6_8)
        InitParameter("ParamB1_1", HBSimKonfig, ParamB1_1)
        InitParameter("ParamB1_2", HBSimKonfig, ParamB1_2)
        InitParameter("ParamB1_3", HBSimKonfig, ParamB1_3)
        InitParameter("ParamB1_4", HBSimKonfig, ParamB1_4)
        InitParameter("ParamB1_5", HBSimKonfig, ParamB1_5)
        InitParameter("ParamB1_6", HBSimKonfig, ParamB1_6)
        InitParameter("ParamB1_7", HBSimKonfig, ParamB1_7)
        InitParameter("ParamB2_1", HBSimFloatKonfig, ParamB2_1)
        InitParameter("ParamB2_2", HBSimFloatKonfig, ParamB2_2)
        InitParameter("ParamB2_3", HBSimFloatKonfig, ParamB2_3)
        InitParameter("ParamB2_4", HBSimFloatKonfig, ParamB2_4)
        InitParameter("ParamB2_5", HBSimFloatKonfig, ParamB2_5)
        InitParameter("ParamB2_6", HBSimFloatKonfig, ParamB2_6)
        InitParameter("ParamB2_7", HBSimFloatKonfig, ParamB2_7)
        InitParameter("ParamB3_1", HBSimFKIAKonfig, ParamB3_1)
        InitParameter("ParamB3_2", HBSimFKIAKonfig, ParamB3_2)
        InitParameter("ParamB3_3", HBSimFKIAKonfig, ParamB3_3)
        InitParameter("ParamB3_4", HBSimFKIAKonfig, ParamB3_4)
        InitParameter("ParamB3_5", HBSimFKIAKonfig, ParamB3_5)
        InitParameter("ParamB3_6", HBSimFKIAKonfig, ParamB3_6)
        InitParameter("ParamB3_7", HBSimFKIAKonfig, ParamB3_7)
        InitParameter("ParamB4_1", HBSimFKVAKonfig, ParamB4_1)
        InitParameter("ParamB4_2", HBSimFKVAKonfig, ParamB4_2)
        InitParameter("ParamB4_3", HBSimFKVAKonfig, ParamB4_3)
        InitParameter("ParamB4_4", HBSimFKVAKonfig, ParamB4_4)
        InitParameter("ParamB4_5", HBSimFKVAKonfig, ParamB4_5)
        InitParameter("ParamB4_6", HBSimFKVAKonfig, ParamB4_6)
        InitParameter("ParamB4_7", HBSimFKVAKonfig, ParamB4_7)
        InitParameter("ParamB5_1", HBSimFKSGAKonfig, ParamB5_1)
        InitParameter("ParamB5_2", HBSimFKSGAKonfig, ParamB5_2)
        InitParameter("ParamB5_3", HBSimFKSGAKonfig, ParamB5_3)
        InitParameter("ParamB5_4", HBSimFKSGAKonfig, ParamB5_4)
        InitParameter("ParamB5_5", HBSimFKSGAKonfig, ParamB5_5)
        InitParameter("ParamB5_6", HBSimFKSGAKonfig, ParamB5_6)
        InitParameter("ParamB5_7", HBSimFKSGAKonfig, ParamB5_7)
        InitParameter("ParamB6_1", HBSimFKSGDKonfig, ParamB6_1)
        InitParameter("ParamB6_2", HBSimFKSGDKonfig, ParamB6_2)
        InitParameter("ParamB6_3", HBSimFKSGDKonfig, ParamB6_3)
        InitParameter("ParamB6_4", HBSimFKSGDKonfig, ParamB6_4)
        InitParameter("ParamB6_5", HBSimFKSGDKonfig, ParamB6_5)
        InitParameter("ParamB6_6", HBSimFKSGDKonfig, ParamB6_6)
        InitParameter("ParamB6_7", HBSimFKSGDKonfig, ParamB6_7)
        InitParameter("ParamB7_1", HBSimFKDAIKonfig, ParamB7_1)
        InitParameter("ParamB7_2", HBSimFKDAIKonfig, ParamB7_2)
        InitParameter("ParamB7_3", HBSimFKDAIKonfig, ParamB7_3)
        InitParameter("ParamB7_4", HBSimFKDAIKonfig, ParamB7_4)
        InitParameter("ParamB7_5", HBSimFKDAIKonfig, ParamB7_5)
        InitParameter("ParamB7_6", HBSimFKDAIKonfig, ParamB7_6)
        InitParameter("ParamB7_7", HBSimFKDAIKonfig, ParamB7_7)

        ' Triggers are set up per node only after all parameters of that node have been read, so
        ' the triggers work with loaded values.
        SimKonfigTriggers.InitTriggers(HBSimKonfig)
        SimFloatKonfigTriggers.InitTriggers(HBSimFloatKonfig)
        SimFKIAKonfigTriggers.InitTriggers(HBSimFKIAKonfig)
        SimFKVAKonfigTriggers.InitTriggers(HBSimFKVAKonfig)
        SimFKSGAKonfigTriggers.InitTriggers(HBSimFKSGAKonfig)
        SimFKSGDKonfigTriggers.InitTriggers(HBSimFKSGDKonfig)
        SimFKDAIKonfigTriggers.InitTriggers(HBSimFKDAIKonfig)

        ' A stored IA that is missing, empty, non-numeric or zero makes Val return 0, and "100" is
        ' written back; for example, "abc" becomes "100", while "0.5" is kept as it is.
        If Val(HBSimFloatKonfig.ReadText("IA", "0")) = 0 Then
          HBSimFloatKonfig.WriteText("IA", "100")
        End If
        ' The text box shows the value read back after the repair, so it never shows a zero left
        ' over from the node; the default "100" only applies if the read itself finds no entry.
        IA_SonneSued.Text = HBSimFloatKonfig.ReadText("IA", "100")
        ' The same zero repair is applied to the I A and V A nodes, which feed the west and east
        ' sun text boxes.
        If Val(HBSimFKIAKonfig.ReadText("IA", "0")) = 0 Then
          HBSimFKIAKonfig.WriteText("IA", "100")
        End If
        IA_SonneWest.Text = HBSimFKIAKonfig.ReadText("IA", "100")
        If Val(HBSimFKVAKonfig.ReadText("IA", "0")) = 0 Then
          HBSimFKVAKonfig.WriteText("IA", "100")
        End If
        IA_SonneOst.Text = HBSimFKVAKonfig.ReadText("IA", "100")

        '--- Register in Abhängigkeit vom Hardware-Geraet aktualisieren
        ' Wind-Register
        TXRegister_Wind.Text = "Register: " & CStr(Reg_Wind)
        ' RegisterSensor reports failure through its Boolean result instead of an exception. On
        ' failure, the label turns red and the error LED lights, but Start carries on with the
        ' remaining registers.
        If Not TwiCOMServerCOMInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_Wind, New RecDeleg(AddressOf RecieveProtoWind)) Then
          TXRegister_Wind.BackColor = System.Drawing.Color.Red
          LedErr.LEDValue = True
        End If
        ' UpdateRegister runs even when the registration above failed, because it is outside the
        ' If.
        TwiCOMServerCOMInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_Wind)

        ' Regenmesser-Register
        TXRegister_Regen.Text = "Register: " & CStr(Reg_Regen)
        ' The same pattern applies to each of the seven registers: they all use the Reg_GR4 type
        ' and each has its own receive callback. LedErr is only ever set to True here and never
        ' cleared, so one failed register leaves it lit.
        If Not TwiCOMServerCOMInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_Regen, New RecDeleg(AddressOf RecieveProtoRain)) Then
          TXRegister_Regen.BackColor = System.Drawing.Color.Red
          LedErr.LEDValue = True
        End If
        TwiCOMServerCOMInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_Regen)

        ' Aussentemperatur-Register
        TXRegister_ATemp.Text = "Register: " & CStr(Reg_ATemp)
        ' RecieveProtoTemp becomes the receive callback for Reg_ATemp once this call succeeds.
        If Not TwiCOMServerCOMInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_ATemp, New RecDeleg(AddressOf RecieveProtoTemp)) Then
          TXRegister_ATemp.BackColor = System.Drawing.Color.Red
          LedErr.LEDValue = True
        End If
        TwiCOMServerCOMInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_ATemp)

        ' SonneSued-Register
        TXRegister_SonneSued.Text = "Register: " & CStr(Reg_SonneSued)
        ' The three sun registers have separate callbacks: RecieveProtoSunS, RecieveProtoSunW and
        ' RecieveProtoSunO.
        If Not TwiCOMServerCOMInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_SonneSued, New RecDeleg(AddressOf RecieveProtoSunS)) Then
          TXRegister_SonneSued.BackColor = System.Drawing.Color.Red
          LedErr.LEDValue = True
        End If
        TwiCOMServerCOMInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_SonneSued)

        ' SonneWest-Register
        TXRegister_SonneWest.Text = "Register: " & CStr(Reg_SonneWest)
        If Not TwiCOMServerCOMInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_SonneWest, New RecDeleg(AddressOf RecieveProtoSunW)) Then
          TXRegister_SonneWest.BackColor = System.Drawing.Color.Red
          LedErr.LEDValue = True
        End If
        TwiCOMServerCOMInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_SonneWest)

        ' SonneOst-Register
        TXRegister_SonneOst.Text = "Register: " & CStr(Reg_SonneOst)
        If Not TwiCOMServerCOMInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_SonneOst, New RecDeleg(AddressOf RecieveProtoSunO)) Then
          TXRegister_SonneOst.BackColor = System.Drawing.Color.Red
          LedErr.LEDValue = True
        End If
        TwiCOMServerCOMInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_SonneOst)

        ' Tageslicht-Register
        TXRegister_Tageslicht.Text = "Register: " & CStr(Reg_Tageslicht)
        ' The daylight register is bound last; any exception up to this point means the timers
        ' below never start.
        If Not TwiCOMServerCOMInterface.RegisterSensor(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_Tageslicht, New RecDeleg(AddressOf RecieveProtoLum)) Then
          TXRegister_Tageslicht.BackColor = System.Drawing.Color.Red
          LedErr.LEDValue = True
        End If
        ' This is the final register update, after which all seven sensors have been registered
        ' and refreshed.
        TwiCOMServerCOMInterface.UpdateRegister(RenleVexTS_Interface.e_Regtype.Reg_GR4, Reg_Tageslicht)

        '--- Zeiltakt-Routine im Millisekundenabstand aufrufen
        CalcTimerMin.Interval = 6 * 1000 ' 6 Sekunden

        ' Calc-Timer starten
        CalcTimerMin.Start()

        ' Display-Timer starten
        DisplayTimer.Start()

      End If

    Catch ex As Exception

      ' Err.Number is taken from the VB runtime's Err object, which is filled from the caught
      ' exception. The exception is not rethrown, so the host's call to Start returns normally
      ' even after a failure.
      ErrorContext.RaiseError("RenleVex_TS_Wetter_A.Start", Err.Number, ex.ToString, ex.Source)

    End Try

  End Sub

End Class
