' Sets up the main window when it loads: the menu, the navigation tree and the fixed choice lists.
' It reads the serial port name and channel count from a text file next to the executable. It then
' routes each tree selection to the configuration, current trim, totalizer or picture panel. The
' menu handler matches on item captions and the tree handler matches on node texts, so those
' strings must stay identical to the ones created here and in CriarTreeView. The value of sNrCanal
' decides whether channel 2 is read and shown. Once the port is open, every tree selection stops
' both polling timers, and only the current trim and totalizer branches start them again.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting with the port marked closed makes the first tree selection call ModComm.Init.
        bOpenPort = False
        Dim sPath As String
        Dim sInfo As String = ""
        Me.Menu = mMenu
        With mMenu
            ' The top-level item gets no click handler, so only its subitems reach mnuItem_Click.
            With .MenuItems.Add("mnuArquivo")
                .Text = "&Menu"
                ' mnuItem_Click matches on this exact caption, including the ampersand, so
                ' renaming it here without changing the Select Case there leaves the item doing
                ' nothing.
                With .MenuItems.Add("mnuConfig", AddressOf mnuItem_Click)
                    .Text = "&Com Config"
                End With
                With .MenuItems.Add("mnuAbout", AddressOf mnuItem_Click)
                    .Text = "&About"
                End With
                ' A caption of "-" draws a separator, and the separator is given no handler.
                With .MenuItems.Add("mnusep")
                    .Text = "-"
                End With
                With .MenuItems.Add("mnuSair", AddressOf mnuItem_Click)
                    .Text = "Sair"
                End With
            End With
        End With
        ' The tree is built before any selection can happen, so TreeView_AfterSelect only ever
        ' sees the nodes created there.
        CriarTreeView()
        ' The configuration panel stays hidden until its tree node is selected.
        Me.PnlConfiguracao.Visible = False
        sPath = My.Application.Info.DirectoryPath
        ' The file is expected next to the executable, with the port name on its first line and
        ' the channel count on its second.
        sPath = sPath & "\Init.txt"

        ' These defaults stay in effect when the file is missing, cannot be read, or has empty
        ' lines.
        sSerialPort = "COM1"
        sNrCanal = "1"
        ' frmConf shows the defaults now, and the same fields are written again after the file is
        ' read.
        frmConf.cmbSerialPort.Text = sSerialPort
        frmConf.cmbCanal.Text = sNrCanal

        txtSerialNumberDataSheet.Text = ""
        ' Each totalizer enable list holds only "On" and "Off", with Clear preventing duplicates
        ' if this code runs again.
        cmbenabletot1.Items.Clear()
        cmbenabletot1.Items.Add("On")
        cmbenabletot1.Items.Add("Off")
        cmbenabletot2.Items.Clear()
        cmbenabletot2.Items.Add("On")
        cmbenabletot2.Items.Add("Off")


        ' Both channels offer the same two function choices.
        cmbFunctionCh1.Items.Clear()
        cmbFunctionCh1.Items.Add("Linear")
        cmbFunctionCh1.Items.Add("Raiz")
        cmbFunctionCh2.Items.Clear()
        cmbFunctionCh2.Items.Add("Linear")
        cmbFunctionCh2.Items.Add("Raiz")

        ' The channel 1, channel 2 and both totalizer unit lists hold the same 69 entries in the
        ' same order. An edit to one of them leaves the others different unless it is repeated
        ' there.
        cmbUnitCh1.Items.Clear()
        cmbUnitCh1.Items.Add("%")
        cmbUnitCh1.Items.Add("mA")
        cmbUnitCh1.Items.Add("°C")
        cmbUnitCh1.Items.Add("°F")
        cmbUnitCh1.Items.Add("mmH2O")
        cmbUnitCh1.Items.Add("psi")
        cmbUnitCh1.Items.Add("bar")
        cmbUnitCh1.Items.Add("mbar")
        cmbUnitCh1.Items.Add("Kgf/cm2")
        cmbUnitCh1.Items.Add("Pa")
        cmbUnitCh1.Items.Add("MPa")
        cmbUnitCh1.Items.Add("kPa")
        cmbUnitCh1.Items.Add("Torr")
        cmbUnitCh1.Items.Add("atm")
        cmbUnitCh1.Items.Add("gf/cm2")
        cmbUnitCh1.Items.Add("InH2O")
        cmbUnitCh1.Items.Add("ftH2O")
        cmbUnitCh1.Items.Add("InHg")
        cmbUnitCh1.Items.Add("mmHg")
        cmbUnitCh1.Items.Add("K")
        cmbUnitCh1.Items.Add("°R")
        cmbUnitCh1.Items.Add("mV")
        cmbUnitCh1.Items.Add("V")
        cmbUnitCh1.Items.Add("ohm")
        cmbUnitCh1.Items.Add("g/s")
        cmbUnitCh1.Items.Add("g/min")
        cmbUnitCh1.Items.Add("g/h")
        cmbUnitCh1.Items.Add("Kg/s")
        cmbUnitCh1.Items.Add("Kg/min")
        cmbUnitCh1.Items.Add("Kg/h")
        cmbUnitCh1.Items.Add("kg/d")
        cmbUnitCh1.Items.Add("T/min")
        cmbUnitCh1.Items.Add("T/h")
        cmbUnitCh1.Items.Add("T/d")
        cmbUnitCh1.Items.Add("lb/s")
        cmbUnitCh1.Items.Add("lb/min")
        cmbUnitCh1.Items.Add("lb/h")
        cmbUnitCh1.Items.Add("lb/d")
        cmbUnitCh1.Items.Add("m3/s")
        cmbUnitCh1.Items.Add("m3/min")
        cmbUnitCh1.Items.Add("m3/h")
        cmbUnitCh1.Items.Add("m3/d")
        cmbUnitCh1.Items.Add("L/s")
        cmbUnitCh1.Items.Add("L/min")
        cmbUnitCh1.Items.Add("L/h")
        cmbUnitCh1.Items.Add("CFS")
        cmbUnitCh1.Items.Add("CFM")
        cmbUnitCh1.Items.Add("CFH")
        cmbUnitCh1.Items.Add("ft3/d")
        cmbUnitCh1.Items.Add("Gal/s")
        cmbUnitCh1.Items.Add("GPM")
        cmbUnitCh1.Items.Add("Gal/h")
        cmbUnitCh1.Items.Add("Gal/d")
        cmbUnitCh1.Items.Add("bbl/s")
        cmbUnitCh1.Items.Add("bbl/min")
        cmbUnitCh1.Items.Add("bbl/h")
        cmbUnitCh1.Items.Add("bbl/d")
        cmbUnitCh1.Items.Add("Kg/m3")
        cmbUnitCh1.Items.Add("g/cm3")
        cmbUnitCh1.Items.Add("lb/ft3")
        cmbUnitCh1.Items.Add("Baume")
        cmbUnitCh1.Items.Add("Brix")
        cmbUnitCh1.Items.Add("%sol/wt")
        cmbUnitCh1.Items.Add("Plato")
        cmbUnitCh1.Items.Add("GL")
        cmbUnitCh1.Items.Add("INPM")
        cmbUnitCh1.Items.Add("API")
        cmbUnitCh1.Items.Add("Concentration")
        cmbUnitCh1.Items.Add("mca")


        cmbUnitCh2.Items.Clear()
        cmbUnitCh2.Items.Add("%")
        cmbUnitCh2.Items.Add("mA")
        cmbUnitCh2.Items.Add("°C")
        cmbUnitCh2.Items.Add("°F")
        cmbUnitCh2.Items.Add("mmH2O")
        cmbUnitCh2.Items.Add("psi")
        cmbUnitCh2.Items.Add("bar")
        cmbUnitCh2.Items.Add("mbar")
        cmbUnitCh2.Items.Add("Kgf/cm2")
        cmbUnitCh2.Items.Add("Pa")
        cmbUnitCh2.Items.Add("MPa")
        cmbUnitCh2.Items.Add("kPa")
        cmbUnitCh2.Items.Add("Torr")
        cmbUnitCh2.Items.Add("atm")
        cmbUnitCh2.Items.Add("gf/cm2")
        cmbUnitCh2.Items.Add("InH2O")
        cmbUnitCh2.Items.Add("ftH2O")
        cmbUnitCh2.Items.Add("InHg")
        cmbUnitCh2.Items.Add("mmHg")
        cmbUnitCh2.Items.Add("K")
        cmbUnitCh2.Items.Add("°R")
        cmbUnitCh2.Items.Add("mV")
        cmbUnitCh2.Items.Add("V")
        cmbUnitCh2.Items.Add("ohm")
        cmbUnitCh2.Items.Add("g/s")
        cmbUnitCh2.Items.Add("g/min")
        cmbUnitCh2.Items.Add("g/h")
        cmbUnitCh2.Items.Add("Kg/s")
        cmbUnitCh2.Items.Add("Kg/min")
        cmbUnitCh2.Items.Add("Kg/h")
        cmbUnitCh2.Items.Add("kg/d")
        cmbUnitCh2.Items.Add("T/min")
        cmbUnitCh2.Items.Add("T/h")
        cmbUnitCh2.Items.Add("T/d")
        cmbUnitCh2.Items.Add("lb/s")
        cmbUnitCh2.Items.Add("lb/min")
        cmbUnitCh2.Items.Add("lb/h")
        cmbUnitCh2.Items.Add("lb/d")
        cmbUnitCh2.Items.Add("m3/s")
        cmbUnitCh2.Items.Add("m3/min")
        cmbUnitCh2.Items.Add("m3/h")
        cmbUnitCh2.Items.Add("m3/d")
        cmbUnitCh2.Items.Add("L/s")
        cmbUnitCh2.Items.Add("L/min")
        cmbUnitCh2.Items.Add("L/h")
        cmbUnitCh2.Items.Add("CFS")
        cmbUnitCh2.Items.Add("CFM")
        cmbUnitCh2.Items.Add("CFH")
        cmbUnitCh2.Items.Add("ft3/d")
        cmbUnitCh2.Items.Add("Gal/s")
        cmbUnitCh2.Items.Add("GPM")
        cmbUnitCh2.Items.Add("Gal/h")
        cmbUnitCh2.Items.Add("Gal/d")
        cmbUnitCh2.Items.Add("bbl/s")
        cmbUnitCh2.Items.Add("bbl/min")
        cmbUnitCh2.Items.Add("bbl/h")
        cmbUnitCh2.Items.Add("bbl/d")
        cmbUnitCh2.Items.Add("Kg/m3")
        cmbUnitCh2.Items.Add("g/cm3")
        cmbUnitCh2.Items.Add("lb/ft3")
        cmbUnitCh2.Items.Add("Baume")
        cmbUnitCh2.Items.Add("Brix")
        cmbUnitCh2.Items.Add("%sol/wt")
        cmbUnitCh2.Items.Add("Plato")
        cmbUnitCh2.Items.Add("GL")
        cmbUnitCh2.Items.Add("INPM")
        cmbUnitCh2.Items.Add("API")
        cmbUnitCh2.Items.Add("Concentration")
        cmbUnitCh2.Items.Add("mca")

        '--- Combos das Unidades do Totalizador
        cmbunittot1.Items.Clear()
        cmbunittot1.Items.Add("%")
        cmbunittot1.Items.Add("mA")
        cmbunittot1.Items.Add("°C")
        cmbunittot1.Items.Add("°F")
        cmbunittot1.Items.Add("mmH2O")
        cmbunittot1.Items.Add("psi")
        cmbunittot1.Items.Add("bar")
        cmbunittot1.Items.Add("mbar")
        cmbunittot1.Items.Add("Kgf/cm2")
        cmbunittot1.Items.Add("Pa")
        cmbunittot1.Items.Add("MPa")
        cmbunittot1.Items.Add("kPa")
        cmbunittot1.Items.Add("Torr")
        cmbunittot1.Items.Add("atm")
        cmbunittot1.Items.Add("gf/cm2")
        cmbunittot1.Items.Add("InH2O")
        cmbunittot1.Items.Add("ftH2O")
        cmbunittot1.Items.Add("InHg")
        cmbunittot1.Items.Add("mmHg")
        cmbunittot1.Items.Add("K")
        cmbunittot1.Items.Add("°R")
        cmbunittot1.Items.Add("mV")
        cmbunittot1.Items.Add("V")
        cmbunittot1.Items.Add("ohm")
        cmbunittot1.Items.Add("g/s")
        cmbunittot1.Items.Add("g/min")
        cmbunittot1.Items.Add("g/h")
        cmbunittot1.Items.Add("Kg/s")
        cmbunittot1.Items.Add("Kg/min")
        cmbunittot1.Items.Add("Kg/h")
        cmbunittot1.Items.Add("kg/d")
        cmbunittot1.Items.Add("T/min")
        cmbunittot1.Items.Add("T/h")
        cmbunittot1.Items.Add("T/d")
        cmbunittot1.Items.Add("lb/s")
        cmbunittot1.Items.Add("lb/min")
        cmbunittot1.Items.Add("lb/h")
        cmbunittot1.Items.Add("lb/d")
        cmbunittot1.Items.Add("m3/s")
        cmbunittot1.Items.Add("m3/min")
        cmbunittot1.Items.Add("m3/h")
        cmbunittot1.Items.Add("m3/d")
        cmbunittot1.Items.Add("L/s")
        cmbunittot1.Items.Add("L/min")
        cmbunittot1.Items.Add("L/h")
        cmbunittot1.Items.Add("CFS")
        cmbunittot1.Items.Add("CFM")
        cmbunittot1.Items.Add("CFH")
        cmbunittot1.Items.Add("ft3/d")
        cmbunittot1.Items.Add("Gal/s")
        cmbunittot1.Items.Add("GPM")
        cmbunittot1.Items.Add("Gal/h")
        cmbunittot1.Items.Add("Gal/d")
        cmbunittot1.Items.Add("bbl/s")
        cmbunittot1.Items.Add("bbl/min")
        cmbunittot1.Items.Add("bbl/h")
        cmbunittot1.Items.Add("bbl/d")
        cmbunittot1.Items.Add("Kg/m3")
        cmbunittot1.Items.Add("g/cm3")
        cmbunittot1.Items.Add("lb/ft3")
        cmbunittot1.Items.Add("Baume")
        cmbunittot1.Items.Add("Brix")
        cmbunittot1.Items.Add("%sol/wt")
        cmbunittot1.Items.Add("Plato")
        cmbunittot1.Items.Add("GL")
        cmbunittot1.Items.Add("INPM")
        cmbunittot1.Items.Add("API")
        cmbunittot1.Items.Add("Concentration")
        cmbunittot1.Items.Add("mca")



        cmbunittot2.Items.Clear()
        cmbunittot2.Items.Add("%")
        cmbunittot2.Items.Add("mA")
        cmbunittot2.Items.Add("°C")
        cmbunittot2.Items.Add("°F")
        cmbunittot2.Items.Add("mmH2O")
        cmbunittot2.Items.Add("psi")
        cmbunittot2.Items.Add("bar")
        cmbunittot2.Items.Add("mbar")
        cmbunittot2.Items.Add("Kgf/cm2")
        cmbunittot2.Items.Add("Pa")
        cmbunittot2.Items.Add("MPa")
        cmbunittot2.Items.Add("kPa")
        cmbunittot2.Items.Add("Torr")
        cmbunittot2.Items.Add("atm")
        cmbunittot2.Items.Add("gf/cm2")
        cmbunittot2.Items.Add("InH2O")
        cmbunittot2.Items.Add("ftH2O")
        cmbunittot2.Items.Add("InHg")
        cmbunittot2.Items.Add("mmHg")
        cmbunittot2.Items.Add("K")
        cmbunittot2.Items.Add("°R")
        cmbunittot2.Items.Add("mV")
        cmbunittot2.Items.Add("V")
        cmbunittot2.Items.Add("ohm")
        cmbunittot2.Items.Add("g/s")
        cmbunittot2.Items.Add("g/min")
        cmbunittot2.Items.Add("g/h")
        cmbunittot2.Items.Add("Kg/s")
        cmbunittot2.Items.Add("Kg/min")
        cmbunittot2.Items.Add("Kg/h")
        cmbunittot2.Items.Add("kg/d")
        cmbunittot2.Items.Add("T/min")
        cmbunittot2.Items.Add("T/h")
        cmbunittot2.Items.Add("T/d")
        cmbunittot2.Items.Add("lb/s")
        cmbunittot2.Items.Add("lb/min")
        cmbunittot2.Items.Add("lb/h")
        cmbunittot2.Items.Add("lb/d")
        cmbunittot2.Items.Add("m3/s")
        cmbunittot2.Items.Add("m3/min")
        cmbunittot2.Items.Add("m3/h")
        cmbunittot2.Items.Add("m3/d")
        cmbunittot2.Items.Add("L/s")
        cmbunittot2.Items.Add("L/min")
        cmbunittot2.Items.Add("L/h")
        cmbunittot2.Items.Add("CFS")
        cmbunittot2.Items.Add("CFM")
        cmbunittot2.Items.Add("CFH")
        cmbunittot2.Items.Add("ft3/d")
        cmbunittot2.Items.Add("Gal/s")
        cmbunittot2.Items.Add("GPM")
        cmbunittot2.Items.Add("Gal/h")
        cmbunittot2.Items.Add("Gal/d")
        cmbunittot2.Items.Add("bbl/s")
        cmbunittot2.Items.Add("bbl/min")
        cmbunittot2.Items.Add("bbl/h")
        cmbunittot2.Items.Add("bbl/d")
        cmbunittot2.Items.Add("Kg/m3")
        cmbunittot2.Items.Add("g/cm3")
        cmbunittot2.Items.Add("lb/ft3")
        cmbunittot2.Items.Add("Baume")
        cmbunittot2.Items.Add("Brix")
        cmbunittot2.Items.Add("%sol/wt")
        cmbunittot2.Items.Add("Plato")
        cmbunittot2.Items.Add("GL")
        cmbunittot2.Items.Add("INPM")
        cmbunittot2.Items.Add("API")
        cmbunittot2.Items.Add("Concentration")
        cmbunittot2.Items.Add("mca")

        ' Any exception, such as a missing file, lands in the empty Catch and keeps the defaults.
        ' ReadLine returns Nothing past the end of the file, and VB compares Nothing as equal to
        ' "", so a short file also keeps a default. For example, a file holding only "COM3" gives
        ' port COM3 and channel "1".
        Try
            Dim oReader As New System.IO.StreamReader(sPath)
            sInfo = oReader.ReadLine
            If sInfo <> "" Then
                sSerialPort = sInfo
            End If
            sInfo = oReader.ReadLine
            If sInfo <> "" Then
                sNrCanal = sInfo
            End If
            oReader.Close()
        Catch ex As Exception
            'Default Values
        End Try
        'Set frmConf with the actual values from sSerialPort and sNrCanal
        frmConf.cmbSerialPort.Text = sSerialPort
        ' Whatever values survived the file read are pushed back into the configuration form,
        ' overwriting the defaults written earlier.
        frmConf.cmbCanal.Text = sNrCanal

    End Sub

    ''' <summary>
    ''' Dispatches on the clicked item's caption. Any error, including a sender that is not a
    ''' MenuItem, jumps to ErrHandle and is dropped without a message.
    ''' </summary>
    Private Sub mnuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo ErrHandle
        Dim mnu As MenuItem
        mnu = CType(sender, MenuItem)
        Select Case mnu.Text
            Case "&About"
                ' Shows the default instance of the About form without blocking the main form.
                frmAbout.Show()
            Case "&Com Config"
                frmConf.Show()
            Case "Sair"
                ' Closing the main form is how the "Sair" item ends the session.
                Me.Close()
        End Select
        Exit Sub
ErrHandle:
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds the tree from a fixed list of nodes, with "OBRAREN10" as the root and three children. The
    ''' child texts are the keys that TreeView_AfterSelect searches for.
    ''' </summary>
    Public Sub CriarTreeView()
        Dim Root As TreeNode

        ' Clearing first means a second call rebuilds the tree instead of adding a second root.
        Me.TreeView.Nodes.Clear()
        Root = Me.TreeView.Nodes.Add("OBRAREN10")
        Root.ImageIndex = 15

        ' Nodes(0) is the root added just above, because the collection was cleared before it was
        ' added.
        With Me.TreeView.Nodes(0)
            .Nodes.Add("Configuração").ImageIndex = 10
            .Nodes.Add("Trim de Corrente").ImageIndex = 10
            .Nodes.Add("Totalizador").ImageIndex = 10
        End With
        Root = Nothing
    End Sub

    ''' <summary>
    ''' Opens the port on demand, then shows one panel according to the selected node. Each branch
    ''' hides the other panels, reads its data from the device, and for the trim and totalizer
    ''' screens starts a 5000 ms polling timer.
    ''' </summary>
    Private Sub TreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect
        ' bOpenPort is tested again after Init, so the panels change only if it is True once Init
        ' returns. Otherwise the selection has no visible effect.
        If bOpenPort = False Then
            ModComm.Init()
        End If
        If bOpenPort = True Then
            ' FullPath joins node texts with the tree's path separator, for example
            ' "OBRAREN10\Configuração". The branches below match on substrings of it, so the node
            ' texts in CriarTreeView and these tests must stay identical.
            Dim sNode As String = e.Node.FullPath
            ' The selected path is kept in sScreen, where other code in the form can read it.
            sScreen = sNode
            ' Stopping both timers here keeps the previous screen's polling from running alongside
            ' the new screen.
            TimerCurrent.Enabled = False
            TimerTotalizacao.Enabled = False
            GroupBox4.Visible = False
            ' Tests run in order and match substrings. Every child's FullPath contains
            ' "OBRAREN10", so the root test has to remain the last branch or it would capture
            ' every node.
            If sNode.IndexOf("Configuração") >= 0 Then
                PnlConfiguracao.Visible = True
                PnlTot.Visible = False
                pnlPicture.Visible = False
                PnlTrimCurrent.Visible = False
                If sNrCanal = "2" Then
                    GroupBoxCh2.Visible = True
                End If
                ' Channel 1 is read on every device, and channel 2 is read only when sNrCanal is
                ' "2".
                ReadConfiguracaoCanal1()
                If sNrCanal = "2" Then
                    ReadConfiguracaoCanal2()
                    GroupBoxCh2.Visible = True
                Else
                    GroupBoxCh2.Visible = False

                End If

            ElseIf sNode.IndexOf("Trim de Corrente") >= 0 Then
                ' Only a two-channel device asks which channel to trim, and the answer is kept in
                ' sCanalCorrente.
                If sNrCanal = "2" Then

                    sCanalCorrente = InputBox("Por favor entre com o canal: (1 ou 2)", "Canal")
                    ' Any answer other than "1" or "2" shows the picture panel instead. InputBox
                    ' returns "" when it is cancelled, so Cancel takes this path too.
                    If sCanalCorrente = "1" Or sCanalCorrente = "2" Then
                        PnlTrimCurrent.Visible = True
                        PnlConfiguracao.Visible = False
                        PnlTot.Visible = False
                        pnlPicture.Visible = False
                        ' Starts polling the current every 5000 ms while this screen is shown.
                        TimerCurrent.Interval = 5000
                        TimerCurrent.Enabled = True
                        If sCanalCorrente = "1" Then
                            iChannel = 1
                            ToolStripStatusLabel1.Text = "Lendo Corrente (Channel 1)..."
                        Else
                            iChannel = 2
                            ToolStripStatusLabel1.Text = "Lendo Corrente (Channel 2)..."
                        End If
                        ' The reply is expected in sDataHartCmd. Eleven characters starting at
                        ' position 10 are converted by Ieee_Float and shown with three decimals,
                        ' so a converted value of 12.3456 displays as "12.346" under the current
                        ' regional format.
                        ReadCmd(2, iChannel, 12, 4)
                        ' Processes pending window messages so the status label and panels repaint
                        ' before the reply is shown.
                        Application.DoEvents()
                        ' An empty reply leaves the previous text in txtCurrentActual unchanged.
                        If Not sDataHartCmd = "" Then
                            txtCurrentActual.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3)
                        End If
                        ' GroupBox4 appears only for channel 2 and was hidden at the top of the
                        ' handler.
                        If sCanalCorrente = "2" Then
                            GroupBox4.Visible = True
                        End If
                    Else
                        pnlPicture.Visible = True
                        PnlConfiguracao.Visible = False
                        PnlTot.Visible = False

                    End If

                Else
                    ' With a single channel there is no prompt, and channel "1" is fixed for this
                    ' screen.
                    sCanalCorrente = "1"
                    PnlConfiguracao.Visible = False
                    PnlTot.Visible = False
                    pnlPicture.Visible = False
                    PnlTrimCurrent.Visible = True
                    ToolStripStatusLabel1.Text = "Lendo Corrente (Channel 1)..."
                    ' Letting the status text paint before ReadCmd shows the message while the
                    ' read is in progress.
                    Application.DoEvents()
                    ReadCmd(2, 1, 12, 4)
                    Application.DoEvents()
                    If Not sDataHartCmd = "" Then
                        txtCurrentActual.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 10, 11))), 3)
                    End If
                    TimerCurrent.Interval = 5000
                    TimerCurrent.Enabled = True
                End If
            ElseIf sNode.IndexOf("Totalizador") >= 0 Then
                PnlConfiguracao.Visible = False
                PnlTot.Visible = True
                pnlPicture.Visible = False
                PnlTrimCurrent.Visible = False
                If sNrCanal = "2" Then
                    GroupBox_Ch2.Visible = True
                End If
                ' Channel 1's totalizer is read before the channel count is checked. Each
                ' CalculoVazao call runs right after the configuration read for the same channel,
                ' and that pairing holds in both branches.
                LeituraTot1()
                If sNrCanal = "2" Then
                    GroupBox_Ch2.Visible = True
                    LeituraTot2()
                    ReadConfiguracaoCanal1()
                    CalculoVazao1()
                    ReadConfiguracaoCanal2()
                    CalculoVazao2()
                Else
                    GroupBox_Ch2.Visible = False
                    ReadConfiguracaoCanal1()
                    CalculoVazao1()
                End If
                ' Totalizer polling restarts every 5000 ms until another node is selected, because
                ' that selection stops the timer at the top.
                TimerTotalizacao.Interval = 5000
                TimerTotalizacao.Enabled = True
            ElseIf sNode.IndexOf("OBRAREN10") >= 0 Then
                pnlPicture.Visible = True
                PnlConfiguracao.Visible = False
                PnlTot.Visible = False
                PnlTrimCurrent.Visible = False

            End If
        End If
    End Sub
End Class
