Imports System.Diagnostics

''' <summary>
''' The device stand-in on a pseudo-terminal, as the README's start command runs it. Dispose stops
''' it, and with it every answer to the program.
''' </summary>
Friend Class Device
    Implements IDisposable

    Public ReadOnly Port As String = Path.Combine(Path.GetTempPath(), "garrenia-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly oSocat As Process

    Public Sub New()
        oSocat = Process.Start("socat", String.Format("pty,raw,echo=0,link={0} ""EXEC:mono {1}""", Port, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DeviceStub.exe")))
        For i As Integer = 1 To 100
            If File.Exists(Port) Then Exit For
            Threading.Thread.Sleep(50)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If oSocat.HasExited Then Return
        ' TERM lets socat remove its link and end the stand-in.
        Process.Start("kill", oSocat.Id.ToString()).WaitForExit()
        oSocat.WaitForExit()
    End Sub
End Class

''' <summary>
''' Starts GarreNia's main window as a start does, and acts on it as a user would.
''' </summary>
Friend Module Program

    Public ReadOnly InitTxt As String = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Init.txt")

    ' Writes Init.txt beside the program, given its lines, and opens the main window.
    Public Function Start(ByVal ParamArray sLines() As String) As frmMain
        If sLines IsNot Nothing Then File.WriteAllLines(InitTxt, sLines)
        Dim f As New frmMain()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Sub SelectNode(ByVal f As frmMain, ByVal sText As String, ByVal ParamArray sAnswers() As String)
        Dim oRoot As TreeNode = f.TreeView.Nodes(0)
        Dim oNode As TreeNode = oRoot
        For Each oChild As TreeNode In oRoot.Nodes
            If oChild.Text = sText Then oNode = oChild
        Next
        Answering(Sub() f.TreeView.SelectedNode = oNode, sAnswers)
    End Sub

    Public Sub Click(ByVal oButton As Button, ByVal ParamArray sAnswers() As String)
        Answering(AddressOf oButton.PerformClick, sAnswers)
    End Sub

    ' Runs an action, answering each message or input box that it opens with the next answer: the
    ' text to type in an input box, else the button to press. Each answer must be used.
    Public Sub Answering(ByVal oAction As Action, ByVal ParamArray sAnswers() As String)
        Dim oAnswers As New Queue(Of String)(sAnswers)
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick,
            Sub()
                For Each oForm As Form In Application.OpenForms
                    If oForm.Modal AndAlso oAnswers.Count > 0 Then
                        Dim sAnswer As String = oAnswers.Dequeue()
                        For Each oControl As Control In oForm.Controls
                            If TypeOf oControl Is TextBox Then oControl.Text = sAnswer : sAnswer = "OK"
                        Next
                        For Each oControl As Control In oForm.Controls
                            If TypeOf oControl Is Button AndAlso oControl.Text = sAnswer Then CType(oControl, Button).PerformClick()
                        Next
                        Exit For
                    End If
                Next
            End Sub
        oTimer.Start()
        oAction()
        oTimer.Dispose()
        Assert.Empty(oAnswers)
    End Sub

    ' Lets the program's timers and events run for a while.
    Public Sub Wait(ByVal iMilliseconds As Integer)
        Dim oClock As Stopwatch = Stopwatch.StartNew()
        Do While oClock.ElapsedMilliseconds < iMilliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        For Each oForm As Form In Application.OpenForms
            If TypeOf oForm Is T Then Return CType(oForm, T)
        Next
        Return Nothing
    End Function

End Module
