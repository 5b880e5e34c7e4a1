''' <summary>
''' The conversions that every screen rests on.
''' </summary>
Public Class ModCommTests

    <Fact>
    Public Sub Float_BothWays_IncludingNegativeAndFraction()
        ' Bytes are written most significant first. -2.5 is 1.25 × 2^1, so sign 1 and exponent 128
        ' give C0 20. 0.15625 is 1.25 × 2^-3, so exponent 124 gives 3E 20.
        Assert.Equal("C0 20 00 00", ModComm.Float_Ieee(-2.5F))
        Assert.Equal("3E 20 00 00", ModComm.Float_Ieee(0.15625F))
        Assert.Equal(-2.5F, ModComm.Ieee_Float("C0 20 00 00"))
        Assert.Equal(0.15625F, ModComm.Ieee_Float("3E 20 00 00"))
        Assert.Equal(4.0F, ModComm.Ieee_Float(ModComm.Float_Ieee(4.0F)))
    End Sub

    <Fact>
    Public Sub SerialNumber_IsUnsigned32Bits()
        ' FF FF FF FE must come out as 4294967294, not as -2, so the top bit is not treated as a
        ' sign.
        Assert.Equal(123456UI, ModComm.StringTo32Bits("00 01 E2 40"))
        Assert.Equal(4294967294UI, ModComm.StringTo32Bits("FF FF FF FE"))
    End Sub

    <Fact>
    Public Sub Codes_AreThePositionsInTheCombos()
        Using f As frmMain = Start("COM7", "1")
            AssertCodes(f.cmbUnitCh1.Items, AddressOf ModComm.GetUnit, AddressOf ModComm.SetUnit)
            AssertCodes(f.cmbFunctionCh1.Items, AddressOf ModComm.GetFunction, AddressOf ModComm.SetFunction)
            AssertCodes(f.cmbenabletot1.Items, AddressOf ModComm.GetEnableTot, AddressOf ModComm.SetEnableTot)
        End Using
    End Sub

    ''' <summary>
    ''' Each code is the item's position as two hex digits, so the third item is 02. Text that
    ''' matches no item maps to an empty code.
    ''' </summary>
    Private Sub AssertCodes(ByVal oItems As ComboBox.ObjectCollection, ByVal GetText As Func(Of String, String), ByVal SetText As Func(Of String, String))
        For i As Integer = 0 To oItems.Count - 1
            Assert.Equal(oItems(i), GetText(i.ToString("X2")))
            Assert.Equal(i.ToString("X2"), SetText(oItems(i)))
        Next
        Assert.Equal("", SetText("furlong"))
    End Sub

    <Fact>
    Public Sub UnknownUnit_IsNotWritten_AndTheDeviceUnitComesBack()
        ' An empty unit code means nothing is written. The field then shows the unit read back
        ' from the device, psi, instead of the typed text.
        Using oDevice As New Device(), f As frmMain = Start(oDevice.Port, "1")
            SelectNode(f, "Configuração")
            f.cmbUnitCh1.Text = "furlong"
            Click(f.BttWrite1)
            Assert.Equal("psi", f.cmbUnitCh1.Text)
        End Using
    End Sub

End Class
