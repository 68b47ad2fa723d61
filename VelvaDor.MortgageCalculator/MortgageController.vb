Imports VelvaDor.AppUpdate

Public Class MortgageController
    Friend Shared WithEvents trayicon As NotifyIcon 'notifyicon executable
    Private Shared curForm As Form

    Private components As System.ComponentModel.IContainer
    Private Shared mCalculatorIcon As Icon

#Region " Windows Form Designer generated code "
    Public Enum CalculatorType
        Fixed
        ARM
    End Enum

    Public Sub New()

    End Sub

#End Region
    ''' <summary>
    ''' Entry point. A second launch only tries to activate the running copy. The first launch puts
    ''' the icon in the tray and runs a message loop with no main form, so the process lives until
    ''' Exit calls Application.Exit.
    ''' </summary>
    <STAThread()> Shared Sub Main(ByVal args() As String)
        'added to prevent Mutliple instances
        If Not Running() Then
            AddIconToTray()
            'show splash form in a modal way, that way on it's own thread
            'begin the app opperations on a second thread
            Dim mSerializer As MortgageSerializer = New MortgageSerializer

            ' A Nothing result is treated the same as showsplash = True.
            mSerializer = DirectCast(VelvaDor.Common.Helper.DeSerializeAppSettings(mSerializer, VelvaDor.Common.AppConstants._APP_MORTGAGECALC_SERIALIZED_FILENAME), MortgageSerializer)

            If mSerializer Is Nothing Then
                Dim mSplash As frmCalcSplash = New frmCalcSplash
                ' ShowDialog blocks, so the thread and message loop below start only after the
                ' splash closes.
                mSplash.ShowDialog()
            ElseIf mSerializer.showsplash = True Then
                Dim mSplash As frmCalcSplash = New frmCalcSplash
                mSplash.ShowDialog()
            End If

            Dim thrAppThread As New Threading.Thread(AddressOf CreateMortgageForm)
            thrAppThread.Start()

            Console.WriteLine("checking for updates")
            ' There is no main form here, so this returns only after Application.Exit.
            System.Windows.Forms.Application.Run()
            Console.WriteLine("app running")
        End If
    End Sub
    Private Shared Sub UpdateApp()
        Updater.CheckUpdates(System.Windows.Forms.Application.StartupPath)
    End Sub

    Private Shared Sub CreateMortgageForm()
        Dim mAppForm As New frmFixedSA
        mAppForm.Dispose()
        Console.WriteLine("Finished With base form")
    End Sub

    Private Shared Function Running() As Boolean
        ' The list includes this process, so an upper bound above zero means at least two
        ' processes share the name.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            ' When activation fails this falls through to the default False, and this copy starts
            ' anyway.
            If VelvaDor.Common.Helper.ActivatePrevInstance(Process.GetCurrentProcess.ProcessName) Then Return True
        End If
    End Function

    Private Shared Sub AddIconToTray()
        trayicon = New NotifyIcon

        With New VelvaDor.UIComponents.ImageListHolder()
            mCalculatorIcon = .Icon
        End With

        trayicon.Icon = mCalculatorIcon

        trayicon.Text = "Real Estate Tool Belt Calculators"
        ' VB arrays are sized by upper bound, so 4 gives five items.
        Dim mnuItems(4) As MenuItem
        mnuItems(0) = New MenuItem("Fixed Rate Mortgage", New EventHandler(AddressOf ShowFixed))
        mnuItems(0).DefaultItem = True
        mnuItems(1) = New MenuItem("Adjustable Rate Mortgage", New EventHandler(AddressOf ShowArm))
        mnuItems(2) = New MenuItem("Calculator", New EventHandler(AddressOf ShowCalc))
        ' A lone hyphen caption renders as a separator.
        mnuItems(3) = New MenuItem("-")
        mnuItems(4) = New MenuItem("Exit", New EventHandler(AddressOf ExitProgram))

        Dim mnuNotify As New ContextMenu(mnuItems)
        trayicon.ContextMenu = mnuNotify
        trayicon.Visible = True
    End Sub

    Public Shared Sub ShowFixed(ByVal sender As Object, ByVal e As EventArgs)
        ShowFixedStandAlone()
    End Sub
    Public Shared Sub ShowArm(ByVal sender As Object, ByVal e As EventArgs)
        ShowARMStandAlone()
    End Sub
    Public Shared Sub ShowCalc(ByVal sender As Object, ByVal e As EventArgs)
        Shell("calc")
    End Sub
    Private Shared Sub ExitProgram(ByVal sender As Object, ByVal e As EventArgs)
        ' The icon leaves the tray with the program.
        trayicon.Dispose()
        Application.Exit()
        ' Under Mono the Exit above ends only the innermost message loop while a calculator is
        ' open, so the process ends here.
        Environment.Exit(0)
    End Sub
    Private Shared Sub DisposeAndInstantiate(ByVal frm As Form)
        ' Only one calculator form is kept; the previous one is closed before the new one takes
        ' its place, and its modal loop ends once control returns to it.
        If Not curForm Is Nothing Then curForm.Close()
        curForm = frm
        ' Modal, so this returns only when the form closes; then it is disposed.
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Public Shared Sub DisposeForm(ByVal sender As Object, ByVal e As EventArgs)
        If Not curForm Is Nothing Then curForm.Dispose()
    End Sub
    ''' <summary>
    ''' A Fixed request acts only from an ARM form. An ARM request goes to frmARMREPAT from
    ''' frmFixedTortazo, and to frmARMSA from any other form. TypeOf on Nothing is False, so with no
    ''' current form an ARM request reaches the last branch.
    ''' </summary>
    Public Shared Sub ShowCalculator(ByVal eCalculatorType As CalculatorType, ByVal callingForm As Form)
        'this is where we decide on what calculator to show next
        If TypeOf curForm Is frmARMSA And eCalculatorType = CalculatorType.Fixed Then
            ShowFixedStandAlone()
        ElseIf TypeOf curForm Is frmARMREPAT And eCalculatorType = CalculatorType.Fixed Then
            ShowFixedTortazo()
        ElseIf TypeOf curForm Is frmFixedTortazo And eCalculatorType = CalculatorType.ARM Then
            ShowARMTortazo()
        ElseIf Not TypeOf curForm Is frmARMSA And Not TypeOf curForm Is frmARMREPAT And Not TypeOf curForm Is frmFixedTortazo And eCalculatorType = CalculatorType.ARM Then
            ShowARMStandAlone()
        End If
    End Sub
    Private Shared Sub ShowARMStandAlone()
        DisposeAndInstantiate(New frmARMSA())
    End Sub
    Private Shared Sub ShowARMTortazo()
        DisposeAndInstantiate(New frmARMREPAT())
    End Sub
    Private Shared Sub ShowFixedStandAlone()
        DisposeAndInstantiate(New frmFixedSA())
    End Sub
    Private Shared Sub ShowFixedTortazo()
        DisposeAndInstantiate(New frmFixedTortazo())
    End Sub
End Class
