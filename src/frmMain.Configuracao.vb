' Reads and writes the per-channel settings of a two-channel device through the form's ReadCmd and
' WriteCmd helpers, and shows each value in a form control. Each exchange follows the same steps.
' It puts a status text up and calls DoEvents so the text repaints, then sends a command. If the
' shared string sDataHartCmd is non-empty, it cuts the reply field out with Mid, converts it and
' clears the string. Every write button ends by reading the same setting back, so the control
' shows what the device reports rather than what was typed. The Sleep calls space the commands out
' and block the UI thread while they run.
Imports System.Threading
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the serial number and then six channel-1 settings, in a fixed order, with 500 ms
    ''' between commands. A value is shown only when sDataHartCmd holds a reply; otherwise the
    ''' control keeps whatever text it had before.
    ''' </summary>
    Private Sub ReadConfiguracaoCanal1()
        ToolStripStatusLabel1.Text = "Lendo Numero de Serie..."
        Application.DoEvents()
        ' The last argument is 4 wherever an 11-character reply field is converted, and 1 wherever
        ' a 2-character field is taken.
        ReadCmd(2, 1, 10, 4)
        Application.DoEvents()
        If sDataHartCmd <> "" Then
            ' Mid is 1-based, so this takes characters 10 through 20 of the reply. If the reply is
            ' shorter, Mid returns only what remains, or an empty string when it has fewer than 10
            ' characters.
            txtSerialNumberDataSheet.Text = StringTo32Bits(Mid(sDataHartCmd, 10, 11))
            ' Cleared so that the next If passes only when a new reply has been stored, not on
            ' this one left over.
            sDataHartCmd = ""
        End If
        ' Blocks the UI thread for half a second between commands; the status text was already
        ' repainted by the DoEvents before the read.
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Unidade (Channel 1)..."
        Application.DoEvents()
        ReadCmd(2, 1, 0, 1)
        If sDataHartCmd <> "" Then
            ' Enumerated settings take two characters from position 10, and GetUnit maps them to
            ' the text the combo shows.
            cmbUnitCh1.Text = GetUnit(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo EU 0% (Channel 1)..."
        Application.DoEvents()
        ReadCmd(2, 1, 2, 4)
        If sDataHartCmd <> "" Then
            ' FormatNumber with 3 gives three decimals, so a decoded 12.5 shows as "12.500". The
            ' decimal and grouping separators follow the current culture.
            txt0Ch1.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo EU 100% (Channel 1)..."
        Application.DoEvents()
        ReadCmd(2, 1, 4, 4)
        If sDataHartCmd <> "" Then
            txt100Ch1.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Função (Channel 1)..."
        Application.DoEvents()
        ReadCmd(2, 1, 19, 1)
        If sDataHartCmd <> "" Then
            cmbFunctionCh1.Text = GetFunction(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Tot Enable (Channel 1)..."
        Application.DoEvents()
        ReadCmd(2, 1, 25, 1)
        If sDataHartCmd <> "" Then
            cmbTotEnableCh1.Text = GetEnableTot(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Preset Value (Channel 1)..."
        Application.DoEvents()
        ' Index 21 is the same preset read that LeituraTot1 places in txtPresetValueTot1.
        ReadCmd(2, 1, 21, 4)
        If sDataHartCmd <> "" Then
            txtPresetValueCh1.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If
        ' No pause follows the last read; clearing the label marks the end of the sequence.
        ToolStripStatusLabel1.Text = ""

    End Sub

    ''' <summary>
    ''' Same sequence as channel 1 with channel argument 2, except that the serial number is read
    ''' only by the channel-1 routine.
    ''' </summary>
    Private Sub ReadConfiguracaoCanal2()
        ToolStripStatusLabel1.Text = "Lendo Unidade (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 0, 1)
        If sDataHartCmd <> "" Then
            cmbUnitCh2.Text = GetUnit(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo EU 0% (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 2, 4)
        If sDataHartCmd <> "" Then
            txt0Ch2.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo EU 100% (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 4, 4)
        If sDataHartCmd <> "" Then
            txt100Ch2.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Função (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 19, 1)
        If sDataHartCmd <> "" Then
            cmbFunctionCh2.Text = GetFunction(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Tot Enable (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 25, 1)
        If sDataHartCmd <> "" Then
            cmbTotEnableCh2.Text = GetEnableTot(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Preset Value (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 21, 4)
        If sDataHartCmd <> "" Then
            txtPresetValueCh2.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If

        ToolStripStatusLabel1.Text = ""
    End Sub ' Não alterar as funcções a seguir

    Private Sub GroupBoxChannel1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBoxChannel1.Enter

    End Sub

    ''' <summary>
    ''' Writes the channel-1 unit and reads it back. If SetUnit returns an empty string for the
    ''' combo text, the write is skipped but the readback still runs, so the combo is reset to the
    ''' device's unit when a reply arrives.
    ''' </summary>
    Private Sub BttWrite1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite1.Click 'grava canal 1   cmbUnitCh1
        Dim sEnumValue As String
        ToolStripStatusLabel1.Text = "Escrevendo Unidade (Channel 1)..."
        sEnumValue = SetUnit(cmbUnitCh1.Text)
        If sEnumValue <> "" Then
            ' Enumerated writes use first argument 3. Across this file each setting is written at
            ' one index and read at another: unit 1/0, EU 0% 3/2, EU 100% 5/4, function 18/19, tot
            ' enable 24/25 and preset 22/21.
            WriteCmd(3, 1, 1, sEnumValue)
            System.Threading.Thread.Sleep(500)
            Application.DoEvents()
        End If

        ' After a write the total wait before readback is 1 s; when the write is skipped it is 500
        ' ms.
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Unidade (Channel 1)..."
        ReadCmd(2, 1, 0, 1)
        If sDataHartCmd <> "" Then
            cmbUnitCh1.Text = GetUnit(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
    End Sub

    Private Sub BttWrite2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite2.Click 'grava canal 1   txt0
        ToolStripStatusLabel1.Text = "Escrevendo EU 0% (Channel 1)..."
        Application.DoEvents()
        ' CType converts the text with the current culture. Text that is not a number throws
        ' InvalidCastException before WriteCmd runs, and nothing here catches it, so no readback
        ' happens. Float writes use first argument 6, and Float_Ieee encodes the Single for
        ' WriteCmd.
        WriteCmd(6, 1, 3, Float_Ieee(CType(txt0Ch1.Text, Single))) 'CHANNEL 1 EU 0% = 3
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        ' The second Sleep makes the EU 0% handlers wait 1 s in total before the readback.
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo EU 0% (Channel 1)..."
        ReadCmd(2, 1, 2, 4)
        If sDataHartCmd <> "" Then
            txt0Ch1.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If

    End Sub

    ''' <summary>
    ''' Writes channel-1 EU 100% and reads it back after only 500 ms, half the wait of the EU 0%
    ''' handler.
    ''' </summary>
    Private Sub BttWrite3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite3.Click 'grava canal 1 txt100
        ToolStripStatusLabel1.Text = "Escrevendo EU 100% (Channel 1)..."
        Application.DoEvents()
        WriteCmd(6, 1, 5, Float_Ieee(CType(txt100Ch1.Text, Single))) 'CHANNEL 1 EU 100% = 5
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        ToolStripStatusLabel1.Text = "Lendo EU 100% (Channel 1)..."
        ReadCmd(2, 1, 4, 4)
        If sDataHartCmd <> "" Then
            txt100Ch1.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If

    End Sub

    ''' <summary>
    ''' Writes the channel-1 function at index 18 and reads it back at index 19; an empty result
    ''' from SetFunction skips the write but not the readback.
    ''' </summary>
    Private Sub BttWrite4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite4.Click 'grava canal 1 cmbFunctionCh1
        Dim sEnumValue As String
        ToolStripStatusLabel1.Text = "Escrevendo Função (Channel 1)..."

        Application.DoEvents()
        sEnumValue = SetFunction(cmbFunctionCh1.Text)
        If sEnumValue <> "" Then
            WriteCmd(3, 1, 18, sEnumValue)
            System.Threading.Thread.Sleep(500)
        End If

        ' Repaints the form after the write pause, before the status text changes to the read.
        Application.DoEvents()
        ToolStripStatusLabel1.Text = "Lendo Função (Channel 1)..."

        ReadCmd(2, 1, 19, 1)
        If sDataHartCmd <> "" Then
            cmbFunctionCh1.Text = GetFunction(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If

    End Sub

    Private Sub cmbTotEnableCh2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTotEnableCh2.SelectedIndexChanged

    End Sub

    Private Sub txt0Ch1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt0Ch1.TextChanged

    End Sub

    Private Sub cmbFunctionCh1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFunctionCh1.SelectedIndexChanged

    End Sub

    Private Sub txt0Ch2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt0Ch2.TextChanged

    End Sub

    Private Sub txtPresetValueCh2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPresetValueCh2.TextChanged

    End Sub
    ''' <summary>
    ''' Channel-2 version of the unit write, with channel argument 2 and the same skip-on-empty and
    ''' readback behaviour.
    ''' </summary>
    Private Sub BttWrite7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite7.Click 'grava canal 2
        Dim sEnumValue As String
        ToolStripStatusLabel1.Text = "Escrevendo unidade (Channel 2)..."

        sEnumValue = SetUnit(cmbUnitCh2.Text)
        If sEnumValue <> "" Then
            WriteCmd(3, 2, 1, sEnumValue)
            System.Threading.Thread.Sleep(500)
            Application.DoEvents()
        End If

        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Unidade (Channel 2)..."
        ReadCmd(2, 2, 0, 1)
        If sDataHartCmd <> "" Then
            cmbUnitCh2.Text = GetUnit(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
    End Sub

    ''' <summary>
    ''' Channel-2 version of the EU 0% write, with the same 1 s total wait and the same exception on
    ''' non-numeric text.
    ''' </summary>
    Private Sub BttWrite8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite8.Click 'grava canal 2
        ToolStripStatusLabel1.Text = "Escrevendo EU 0% (Channel 2)..."
        Application.DoEvents()
        WriteCmd(6, 2, 3, Float_Ieee(CType(txt0Ch2.Text, Single)))
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo EU 0% (Channel 2)..."
        ReadCmd(2, 2, 2, 4)
        If sDataHartCmd <> "" Then
            txt0Ch2.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If

    End Sub

    ''' <summary>
    ''' Channel-2 version of the EU 100% write, waiting 500 ms before the readback.
    ''' </summary>
    Private Sub BttWrite9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite9.Click 'grava canal 2 Limit
        ToolStripStatusLabel1.Text = "Escrevendo EU 100% (Channel 2)..."
        Application.DoEvents()
        WriteCmd(6, 2, 5, Float_Ieee(CType(txt100Ch2.Text, Single)))
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo EU 100% (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 4, 4)
        If sDataHartCmd <> "" Then
            txt100Ch2.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If

    End Sub
    ''' <summary>
    ''' Channel-2 version of the function write, writing at index 18 and reading at index 19.
    ''' </summary>
    Private Sub BttWrite10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite10.Click 'grava canal 2 cmbFunctionCh2
        Dim sEnumValue As String
        ToolStripStatusLabel1.Text = "Escrevendo Função (Channel 2)..."
        Application.DoEvents()
        sEnumValue = SetFunction(cmbFunctionCh2.Text)
        If sEnumValue <> "" Then
            WriteCmd(3, 2, 18, sEnumValue)
            System.Threading.Thread.Sleep(500)
        End If

        Application.DoEvents()
        ToolStripStatusLabel1.Text = "Lendo Função (Channel 2)..."
        ReadCmd(2, 2, 19, 1)
        If sDataHartCmd <> "" Then
            cmbFunctionCh2.Text = GetFunction(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If

    End Sub

    ''' <summary>
    ''' Writes the channel-1 totalizer enable at index 24 and reads it at index 25. If SetEnableTot
    ''' returns an empty string, only the readback runs, and it refreshes the combo from the device.
    ''' </summary>
    Private Sub BttWrite5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite5.Click
        Dim sEnumValue As String
        ToolStripStatusLabel1.Text = "Escrevendo Tot Enable(Channel 1)..."
        Application.DoEvents()

        sEnumValue = SetEnableTot(cmbTotEnableCh1.Text)
        If sEnumValue <> "" Then
            WriteCmd(3, 1, 24, sEnumValue)
            System.Threading.Thread.Sleep(500)
        End If


        ToolStripStatusLabel1.Text = "Lendo Tot Enable(Channel 1)..."
        Application.DoEvents()

        ReadCmd(2, 1, 25, 1)
        If sDataHartCmd <> "" Then
            cmbTotEnableCh1.Text = GetEnableTot(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If

    End Sub

    ''' <summary>
    ''' Channel-2 version of the totalizer-enable write, with the same skip-on-empty behaviour and
    ''' the same readback.
    ''' </summary>
    Private Sub BttWrite11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite11.Click
        Dim sEnumValue As String
        ToolStripStatusLabel1.Text = "Escrevendo Tot Enable(Channel 2)..."
        Application.DoEvents()
        sEnumValue = SetEnableTot(cmbTotEnableCh2.Text)
        If sEnumValue <> "" Then
            WriteCmd(3, 2, 24, sEnumValue)
            System.Threading.Thread.Sleep(500)
        End If

        ToolStripStatusLabel1.Text = "Lendo Tot Enable(Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 25, 1)
        If sDataHartCmd <> "" Then
            cmbTotEnableCh2.Text = GetEnableTot(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If

    End Sub

    ''' <summary>
    ''' Preset writes wait 1000 ms before reading back from index 21, the longest pause of any write
    ''' button here.
    ''' </summary>
    Private Sub BttWrite6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite6.Click
        ToolStripStatusLabel1.Text = "Escrevendo Preset Value (Channel 1)..."
        Application.DoEvents()
        WriteCmd(6, 1, 22, Float_Ieee(CType(txtPresetValueCh1.Text, Single))) 'channel 1 prset value=22
        System.Threading.Thread.Sleep(1000)
        ToolStripStatusLabel1.Text = "Lendo Preset Value (Channel 1)..."
        Application.DoEvents()

        ReadCmd(2, 1, 21, 4)
        If sDataHartCmd <> "" Then
            txtPresetValueCh1.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If
    End Sub

    ''' <summary>
    ''' Channel-2 version of the preset write, with the same 1000 ms pause and the same non-numeric
    ''' exception.
    ''' </summary>
    Private Sub BttWrite12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWrite12.Click
        ToolStripStatusLabel1.Text = "Escrevendo Preset Value (Channel 2)..."
        Application.DoEvents()

        WriteCmd(6, 2, 22, Float_Ieee(CType(txtPresetValueCh2.Text, Single))) 'channel 2 prset value=22
        System.Threading.Thread.Sleep(1000)
        ToolStripStatusLabel1.Text = "Lendo Preset Value (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 21, 4)
        If sDataHartCmd <> "" Then
            txtPresetValueCh2.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""

        End If
    End Sub

    ''' <summary>
    ''' Fills the channel-1 totalization controls with the totalized value, preset, unit and enable
    ''' flag. It writes to controls separate from the configuration group, so the two groups can
    ''' show different values until both are refreshed.
    ''' </summary>
    Private Sub LeituraTot1()
        ToolStripStatusLabel1.Text = "Lendo Totalização (Channel 1)..."
        Application.DoEvents()
        ' The totalized value is read at index 20 and decoded like the other 11-character float
        ' fields.
        ReadCmd(2, 1, 20, 4) 'LEITURA TOT1 CHANNEL 1 =20
        If sDataHartCmd <> "" Then
            txtTot1.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)

        ToolStripStatusLabel1.Text = "Lendo Preset value (Channel 1)..."
        Application.DoEvents()
        ReadCmd(2, 1, 21, 4)      'LEITURA PRESET CHANNEL 1 =21
        If sDataHartCmd <> "" Then
            txtPresetValueTot1.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If

        ' The status text is set before the Sleep but repaints only at the DoEvents after it.
        ToolStripStatusLabel1.Text = "Lendo Unidade (Channel 1)..."
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        ReadCmd(2, 1, 0, 1)
        If sDataHartCmd <> "" Then
            cmbunittot1.Text = GetUnit(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        ToolStripStatusLabel1.Text = "Lendo Enable Tot (Channel 1)..."
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        ReadCmd(2, 1, 25, 1)
        If sDataHartCmd <> "" Then
            cmbenabletot1.Text = GetEnableTot(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        ' This trailing pause comes before the label is cleared; LeituraTot2 has none.
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = ""
    End Sub
    ''' <summary>
    ''' Channel-2 version of LeituraTot1. It waits 1000 ms before the enable read and clears the
    ''' label right after the last reply.
    ''' </summary>
    Private Sub LeituraTot2()
        ToolStripStatusLabel1.Text = "Lendo Totalização (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 20, 4) 'LEITURA TOT2 CHANNEL 2 = 20
        If sDataHartCmd <> "" Then
            txtTot2.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If

        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Preset Value (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 21, 4) 'LEITURA PRESET CHANNEL 2 = 21
        If sDataHartCmd <> "" Then
            txtPresetValueTot2.Text = FormatNumber(Ieee_Float(Mid(sDataHartCmd, 10, 11)), 3)
            sDataHartCmd = ""
        End If

        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = "Lendo Unidade (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 0, 1)
        If sDataHartCmd <> "" Then
            cmbunittot2.Text = GetUnit(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        ' The wait before the enable read is twice the 500 ms that LeituraTot1 uses at the same
        ' point.
        System.Threading.Thread.Sleep(1000)
        ToolStripStatusLabel1.Text = "Lendo Enable Tot (Channel 2)..."
        Application.DoEvents()
        ReadCmd(2, 2, 25, 1)
        If sDataHartCmd <> "" Then
            cmbenabletot2.Text = GetEnableTot(Mid(sDataHartCmd, 10, 2))
            sDataHartCmd = ""
        End If
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub PnlTot_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlTot.Paint

    End Sub
End Class
