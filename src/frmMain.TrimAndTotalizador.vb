' Runs the current-loop trim and totalizer screens of the main form. Each handler sends numbered
' commands through ReadCmd and WriteCmd and parses the reply that it then finds in the shared
' sDataHartCmd string. The usual order is: set a status-bar message, pump the UI with
' Application.DoEvents, send the command, pause with Thread.Sleep, then decode a float from a
' fixed slice of the reply into a text box. The trim handler repeats an output command plus
' command 12 for up to ten rounds and stores the error and pass/fail in shared fields. Two timers
' poll values and rearm only while sScreen names their screen.
Option Explicit On

Imports System.IO.Ports
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub ApplyCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyCurrent.Click
        Dim Channel As Integer
        Dim nTries As Integer
        Dim iAnswer As Integer
        ' This limit is a percentage of the 16 mA span. The loop band of ±0.016 mA equals
        ' 0.016/16*100 = 0.1 %, so the band edge and this limit describe the same tolerance.
        Dim sTrimErrMaxi As String = "0.1"
        Dim sTrimErr As String
        Dim sTrimStatus As String

        ' The channel chosen on the screen (always "1" with one channel).
        If sCanalCorrente = "1" Then Channel = 1 Else Channel = 2

        ' The 4 mA branch below and the 20 mA branch that follows differ only in target, band,
        ' output command (6 or 7) and trim command (8 or 9).
        If RdBtt4mA.Checked = True Then
            If Channel = 1 Then
                MsgBox("Por favor aplique 4mA no Canal 1!", MsgBoxStyle.Information, "Trim de Corrente")
            Else
                MsgBox("Por favor aplique 4mA no Canal 2!", MsgBoxStyle.Information, "Trim de Corrente")
            End If

            nTries = 0
            ' The String is converted to Double for each comparison, so txtCurrentActual must
            ' already hold a number. If the value is already inside 3.984..4.016, the loop body
            ' never runs, no command is sent and nTries stays 0.
            Do While txtCurrentActual.Text > 4.016 Or txtCurrentActual.Text < 3.984
                ' The loop stops after ten rounds, even if the reading is still outside the band.
                If nTries = 10 Then Exit Do
                If Channel = 1 Then
                    ToolStripStatusLabel1.Text = "Lendo Corrente (Channel 1)..."
                Else
                    ToolStripStatusLabel1.Text = "Lendo Corrente (Channel 2)..."
                End If

                'Enviando comando de Loop Current....
                ReadCmd(2, Channel, 6, 0)
                ' DoEvents lets the form repaint and process input while the handler blocks. The
                ' half-second sleep separates the output command from the read.
                Application.DoEvents()
                Thread.Sleep(500)

                '-- Command 12 Read Loop Current and Percent
                ReadCmd(2, Channel, 12, 4)
                Application.DoEvents()

                If sDataHartCmd <> "" Then
                    ' The float is decoded from the 11 characters starting at position 10 of the
                    ' reply. It is shown with 3 decimals, and the loop condition re-reads that
                    ' text. An empty reply leaves the previous reading in place.
                    txtCurrentActual.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                End If

                nTries = nTries + 1

            Loop

            ' Deviation in percent of span. For example, a reading of 4.008 gives 100*(4-4.008)/16
            ' = -0.05, which the sign flip turns into 0.05.
            sTrimErr = CStr(100 * (4 - CDbl(txtCurrentActual.Text)) / 16)
            If CDbl(sTrimErr) < 0 Then
                sTrimErr = CStr(CDbl(sTrimErr) * -1)
            End If
            ' Rounding to 3 decimals happens before the comparison, so the test below works on the
            ' displayed value, such as "0.050".
            sTrimErr = FormatNumber(CDbl(sTrimErr), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            ' The >= makes the limit itself fail. A reading of 4.016 gives 0.100 and so Reprovado,
            ' even though that reading also ends the loop.
            If CDbl(sTrimErr) >= Val(sTrimErrMaxi) Then
                sTrimStatus = "Reprovado"
            Else
                sTrimStatus = "Aprovado"
            End If

            If Channel = 1 Then
                sTrim4mA_R1 = sTrimErr
                sStatusTrim4mA_R1 = sTrimStatus
            Else
                sTrim4mA_R2 = sTrimErr
                sStatusTrim4mA_R2 = sTrimStatus
            End If

            ' The label and message fail the trim only when the 10 rounds end outside the band.
            ' sTrimStatus comes from the last reading, is stored separately and may differ from
            ' the label.
            If nTries >= 10 And (txtCurrentActual.Text > 4.016 Or txtCurrentActual.Text < 3.984) Then 'se excedeu mais de 10 tentativas de ajuste então reprova...
                If Channel = 1 Then
                    lbChn1Status4mA.Text = "Reprovado"
                Else
                    lbChn2Status4mA.Text = "Reprovado"
                End If
                If Channel = 1 Then
                    MsgBox("Trim de corrente (Channel 1) em 4mA foi reprovado!", MsgBoxStyle.Information, "Trim de Corrente")
                Else
                    MsgBox("Trim de corrente (Channel 2) em 4mA foi reprovado!", MsgBoxStyle.Information, "Trim de Corrente")
                End If
            Else
                If Channel = 1 Then
                    lbChn1Status4mA.Text = "Aprovado"
                Else
                    lbChn2Status4mA.Text = "Aprovado"
                End If
                If Channel = 1 Then
                    iAnswer = MsgBox("Trim de corrente (Channel 1) em 4mA foi aprovado. " & "Deseja efetuar o trim de fabrica?", MsgBoxStyle.YesNo, "Trim de Corrente")
                Else
                    iAnswer = MsgBox("Trim de corrente (Channel 2) em 4mA foi aprovado. " & "Deseja efetuar o trim de fabrica?", MsgBoxStyle.YesNo, "Trim de Corrente")
                End If
                ' Only a Yes answer sends the factory-trim command (8 here, 9 for 20 mA). No
                ' answers and failed trims send nothing further.
                If iAnswer = vbYes Then
                    ReadCmd(2, Channel, 8, 0)
                End If
            End If


        ElseIf RdBtt20mA.Checked = True Then
            If Channel = 1 Then
                MsgBox("Por favor aplique 20mA no Canal 1!", MsgBoxStyle.Information, "Trim de Corrente")
            Else
                MsgBox("Por favor aplique 20mA no Canal 2!", MsgBoxStyle.Information, "Trim de Corrente")
            End If

            nTries = 0
            ' This is the same retry loop as for 4 mA, using the band 19.984..20.016 and output
            ' command 7.
            Do While txtCurrentActual.Text > 20.016 Or txtCurrentActual.Text < 19.984
                If nTries = 10 Then Exit Do
                If Channel = 1 Then
                    ToolStripStatusLabel1.Text = "Lendo Corrente (Channel 1)..."
                Else
                    ToolStripStatusLabel1.Text = "Lendo Corrente (Channel 2)..."
                End If

                'Enviando comando de Loop Current....
                ReadCmd(2, Channel, 7, 0)
                Application.DoEvents()
                Thread.Sleep(500)

                '-- Command 12 Read Loop Current and Percent
                ReadCmd(2, Channel, 12, 4)
                Application.DoEvents()

                If sDataHartCmd <> "" Then
                    txtCurrentActual.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                End If

                nTries = nTries + 1

            Loop

            ' For example, a reading of 19.992 gives 100*(20-19.992)/16 = 0.05, which is below the
            ' 0.1 limit and so Aprovado.
            sTrimErr = CStr(100 * (20 - CDbl(txtCurrentActual.Text)) / 16)
            If CDbl(sTrimErr) < 0 Then
                sTrimErr = CStr(CDbl(sTrimErr) * -1)
            End If
            sTrimErr = FormatNumber(CDbl(sTrimErr), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            If CDbl(sTrimErr) >= Val(sTrimErrMaxi) Then
                sTrimStatus = "Reprovado"
            Else
                sTrimStatus = "Aprovado"
            End If

            If Channel = 1 Then
                sTrim20mA_R1 = sTrimErr
                sStatusTrim20mA_R1 = sTrimStatus
            Else
                sTrim20mA_R2 = sTrimErr
                sStatusTrim20mA_R2 = sTrimStatus
            End If

            ' As for 4 mA, the label follows the retry count and the band, not sTrimStatus.
            If nTries >= 10 And (txtCurrentActual.Text > 20.016 Or txtCurrentActual.Text < 19.984) Then 'se excedeu mais de 10 tentativas de ajuste então reprova...
                If Channel = 1 Then
                    lbChn1Status20mA.Text = "Reprovado"
                Else
                    lbChn2Status20mA.Text = "Reprovado"
                End If
                If Channel = 1 Then
                    MsgBox("Trim de corrente (Channel 1) em 20mA foi reprovado!", MsgBoxStyle.Information, "Trim de Corrente")
                Else
                    MsgBox("Trim de corrente (Channel 2) em 20mA foi reprovado!", MsgBoxStyle.Information, "Trim de Corrente")
                End If
            Else
                If Channel = 1 Then
                    lbChn1Status20mA.Text = "Aprovado"
                Else
                    lbChn2Status20mA.Text = "Aprovado"
                End If
                If Channel = 1 Then
                    iAnswer = MsgBox("Trim de corrente (Channel 1) em 20mA foi aprovado. " & "Deseja efetuar o trim de fabrica?", MsgBoxStyle.YesNo, "Trim de Corrente")
                Else
                    iAnswer = MsgBox("Trim de corrente (Channel 2) em 20mA foi aprovado. " & "Deseja efetuar o trim de fabrica?", MsgBoxStyle.YesNo, "Trim de Corrente")
                End If
                If iAnswer = vbYes Then
                    ReadCmd(2, Channel, 9, 0)
                End If
            End If

        End If

    End Sub

    Private Sub TimerCurrent_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCurrent.Tick
        ' The timer is switched off while the tick blocks in sleeps and DoEvents, so a second tick
        ' cannot start inside this one.
        TimerCurrent.Enabled = False
        If sCanalCorrente = "1" Then
            ' The channel goes into the shared iChannel field rather than a local variable, so the
            ' last polled channel stays visible to other code in the form.
            iChannel = 1
            ToolStripStatusLabel1.Text = "Lendo Corrente (Channel 1)..."
        Else
            iChannel = 2
            ToolStripStatusLabel1.Text = "Lendo Corrente (Channel 2)..."
        End If

        '-- Command 12 Read Loop Current and Percent
        ReadCmd(2, iChannel, 12, 4)
        Application.DoEvents()

        If sDataHartCmd <> "" Then
            ' The reply is decoded the same way as in ApplyCurrent_Click. This keeps
            ' txtCurrentActual updated, and that box is also the starting value the trim loop
            ' tests.
            txtCurrentActual.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        End If

        Thread.Sleep(500)
        ToolStripStatusLabel1.Text = ""

        ' Polling continues only while sScreen contains "Trim de Corrente". Leaving that screen
        ' lets the timer stay off after this tick.
        If sScreen.IndexOf("Trim de Corrente") >= 0 Then
            TimerCurrent.Enabled = True
        End If

    End Sub

    Private Sub TimerTotalizacao_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTotalizacao.Tick
        ' As with TimerCurrent, the timer is disabled for the whole tick and re-enabled at the end
        ' only on the totalizer screen.
        TimerTotalizacao.Enabled = False

        '================ TOTALIZADOR 1 ==================
        ToolStripStatusLabel1.Text = "Lendo Totalização (Channel 1)..."
        Application.DoEvents()

        '-- Comando 20 Read (Read totalizer Value)
        ReadCmd(2, 1, 20, 4)
        If sDataHartCmd <> "" Then
            txtTot1.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            ' Clearing the shared reply means a later non-empty check passes only if a newer
            ' command fills it again.
            sDataHartCmd = ""
        End If

        Thread.Sleep(500)
        ToolStripStatusLabel1.Text = ""

        'CALCULO DE VAZÃO
        CalculoVazao1()

        ' The second totalizer is polled only when sNrCanal is "2". Otherwise only channel 1 is
        ' read.
        If sNrCanal = "2" Then
            '================ TOTALIZADOR 2 ==================
            ToolStripStatusLabel1.Text = "Lendo Totalização (Channel 2)..."
            Application.DoEvents()

            '-- Comando 20 Read (Read totalizer Value)
            ReadCmd(2, 2, 20, 4)
            If sDataHartCmd <> "" Then
                txtTot2.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                sDataHartCmd = ""
            End If

            Thread.Sleep(500)
            ToolStripStatusLabel1.Text = ""

            'CALCULO DE VAZÃO
            CalculoVazao2()
        End If

        ' The timer is rearmed only while sScreen contains "Totalizador". Without that text,
        ' polling stops after this tick.
        If sScreen.IndexOf("Totalizador") >= 0 Then
            'Reseta Timer...
            TimerTotalizacao.Enabled = True
        End If

    End Sub

    Private Sub BttWrite14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite14.Click
        ToolStripStatusLabel1.Text = "Escrevendo Reset (Tot 1)..."
        Application.DoEvents()
        ' txtResetValue is converted with CSng, so non-numeric text throws before anything is
        ' sent. The same box feeds the Tot 2 reset below. There is no read-back after a reset.
        WriteCmd(6, 1, 23, Float_Ieee(CSng(txtResetValue.Text)))
        Thread.Sleep(500)
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub BttWrite15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite15.Click
        ToolStripStatusLabel1.Text = "Escrevendo Preset Value (Tot 1)..."
        Application.DoEvents()
        WriteCmd(6, 1, 22, Float_Ieee(CSng(txtPresetValueTot1.Text)))

        ' A one-second wait separates the write from the read-back. The Tot 2 handler waits 500 ms
        ' instead.
        Thread.Sleep(1000)
        ToolStripStatusLabel1.Text = "Lendo Preset Value (Tot 1)..."
        Application.DoEvents()
        ' The read-back of command 21 replaces the typed text with the value the device returns.
        ' If the reply is empty, the typed value stays.
        ReadCmd(2, 1, 21, 4)
        If sDataHartCmd <> "" Then
            txtPresetValueTot1.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            sDataHartCmd = ""
        End If

        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub BttWrite16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite16.Click
        Dim EnumParam As String

        ToolStripStatusLabel1.Text = "Escrevendo Unidade (Tot 1)..."
        Application.DoEvents()

        '-- Command 3
        EnumParam = SetUnit(cmbunittot1.Text)
        ' An empty result from SetUnit skips the write, but the unit is still read back, so the
        ' combo box resyncs with the device.
        If EnumParam <> "" Then
            WriteCmd(3, 1, 1, EnumParam)
            Thread.Sleep(500)
        End If

        ToolStripStatusLabel1.Text = "Lendo Unidade (Tot 1)..."
        Application.DoEvents()

        '-- Command 0
        ReadCmd(2, 1, 0, 1)

        If sDataHartCmd <> "" Then
            ' Only the two characters at position 10 of the reply are passed to GetUnit.
            cmbunittot1.Text = GetUnit(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If

        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub BttWrite17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite17.Click
        Dim EnumParam As String

        ToolStripStatusLabel1.Text = "Escrevendo Enable Tot (Tot 1)..."
        Application.DoEvents()

        '-- Command 3 Write Enable Tot (24)
        EnumParam = SetEnableTot(cmbenabletot1.Text)
        ' The pattern matches the unit handler: write only for a non-empty code from SetEnableTot,
        ' then always read back with command 25.
        If EnumParam <> "" Then
            WriteCmd(3, 1, 24, EnumParam)
            Thread.Sleep(500)
        End If

        ToolStripStatusLabel1.Text = "Lendo Enable Tot (Tot 1)..."
        Application.DoEvents()

        'Enviando read for Enable Tot (Command 25)
        ReadCmd(2, 1, 25, 1)

        If sDataHartCmd <> "" Then
            cmbenabletot1.Text = GetEnableTot(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If

        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub BttWrite18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite18.Click
        ToolStripStatusLabel1.Text = "Escrevendo Reset (Tot 2)..."
        Application.DoEvents()
        ' This is the reset handler for totalizer 2: the same txtResetValue, sent with channel
        ' argument 2.
        WriteCmd(6, 2, 23, Float_Ieee(CSng(txtResetValue.Text)))
        Thread.Sleep(500)
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub BttWrite19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite19.Click

        ToolStripStatusLabel1.Text = "Escrevendo Preset Value (Tot 1)..."
        Application.DoEvents()
        ' This is the preset write for totalizer 2, followed by a read-back with command 21 on
        ' channel 2.
        WriteCmd(6, 2, 22, Float_Ieee(CSng(txtPresetValueTot2.Text)))

        Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Preset Value (Tot 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 21, 4)
        If sDataHartCmd <> "" Then
            txtPresetValueTot2.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            sDataHartCmd = ""
        End If

        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub BttWrite20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite20.Click
        Dim EnumParam As String

        ToolStripStatusLabel1.Text = "Escrevendo Unidade (Tot 1)..."
        Application.DoEvents()

        '-- Command 3
        EnumParam = SetUnit(cmbunittot2.Text)
        If EnumParam <> "" Then
            ' The unit is written for channel 2 and read back with command 0 on channel 2.
            WriteCmd(3, 2, 1, EnumParam)
            Thread.Sleep(500)
        End If

        ToolStripStatusLabel1.Text = "Lendo Unidade (Tot 2)..."
        Application.DoEvents()

        '-- Command 0
        ReadCmd(2, 2, 0, 1)

        If sDataHartCmd <> "" Then
            cmbunittot2.Text = GetUnit(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If

        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub BttWrite21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite21.Click
        Dim EnumParam As String

        ToolStripStatusLabel1.Text = "Escrevendo Enable Tot (Tot 1)..."
        Application.DoEvents()

        '-- Command 3 Write Enable Tot (24)
        EnumParam = SetEnableTot(cmbenabletot2.Text)
        If EnumParam <> "" Then
            ' Enable Tot is written for channel 2 and read back with command 25 on channel 2.
            WriteCmd(3, 2, 24, EnumParam)
            Thread.Sleep(500)
        End If

        ToolStripStatusLabel1.Text = " Lendo Enable Tot (Tot 2)..."
        Application.DoEvents()

        'Enviando read for Enable Tot (Command 25)
        ReadCmd(2, 2, 25, 1)

        If sDataHartCmd <> "" Then
            cmbenabletot2.Text = GetEnableTot(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If

        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' Reads channel 1's loop current with command 12 and maps it linearly from 4..20 mA onto the
    ''' range from txt0Ch1 to txt100Ch1.
    ''' </summary>
    Private Sub CalculoVazao1()

        '-- Command 12 Read Loop Current and Percent
        ReadCmd(2, 1, 12, 4)
        Application.DoEvents()

        If sDataHartCmd <> "" Then
            txtCurrentActual.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        End If

        If txt100Ch1.Text <> "" And txt0Ch1.Text <> "" And txtCurrentActual.Text <> "" And txt0Ch1.Text <> "" Then
            ' For example, with 0 at txt0Ch1, 100 at txt100Ch1 and a current of 12 mA, the result
            ' is (100-0)*(12-4)/16+0 = 50. A current of 4 mA yields the zero value, and 20 mA
            ' yields the full-scale value.
            txtVazaotot1.Text = CStr((CDbl(txt100Ch1.Text) - CDbl(txt0Ch1.Text)) * (CDbl(txtCurrentActual.Text) - 4) / 16 + CDbl(txt0Ch1.Text))
        End If

    End Sub

    ''' <summary>
    ''' This is the channel 2 counterpart of CalculoVazao1. It writes into the same txtCurrentActual
    ''' box, so that box ends up showing channel 2's current when both channels are polled.
    ''' </summary>
    Private Sub CalculoVazao2()

        '-- Command 12 Read Loop Current and Percent
        ReadCmd(2, 2, 12, 4)
        Application.DoEvents()

        If sDataHartCmd <> "" Then
            txtCurrentActual.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        End If

        If txt100Ch2.Text <> "" And txt0Ch2.Text <> "" And txtCurrentActual.Text <> "" And txt0Ch2.Text <> "" Then
            txtVazaotot2.Text = CStr((CDbl(txt100Ch2.Text) - CDbl(txt0Ch2.Text)) * (CDbl(txtCurrentActual.Text) - 4) / 16 + CDbl(txt0Ch2.Text))
        End If

    End Sub

End Class
