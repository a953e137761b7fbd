Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts the program through its own entry point (My.MyApplication.Main, main window Folha1) on
''' one UI thread, once for all the tests, and runs each test's steps on that thread from its
''' message loop, where the program's default instances (Folha1, Preferencias, ...) live.
''' Message boxes that the steps raise are answered with Resposta and their texts collected in
''' Mensagens. HOME is the folder roda.runsettings names, emptied at the start.
''' </summary>
Public Module Programa
    Public Mensagens As New List(Of String)
    Public Resposta As DialogResult = DialogResult.OK
    ''' <summary>Called with every other modal window (print preview, file dialogs) to close it.</summary>
    Public Outro_dialogo As Action(Of Form)
    ''' <summary>Folha1's title and Fator addendum box as its Load left them, before any test.</summary>
    Public Titulo_ao_abrir, AD1_ao_abrir As String
    ''' <summary>The licence file the program ships (src/rdsys.dll, serial DEMO), beside the tests.</summary>
    Public ReadOnly Licenca_DEMO As String = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "rdsys.dll")
    Private principal As Form
    Private pendente As Action
    Private ReadOnly feito As New AutoResetEvent(False)

    Private Sub Iniciar()
        If principal IsNot Nothing Then Exit Sub
        ' As the installer lays them: the user's folder and the DEMO licence file.
        Dim casa = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If Directory.Exists(casa) Then Directory.Delete(casa, True)
        Directory.CreateDirectory(casa)
        ' The program's backslash paths are literal names beside HOME ("roda_testes\roda\x.rdt").
        For Each velho In Directory.GetFiles(Path.GetDirectoryName(casa))
            If Path.GetFileName(velho).StartsWith(Path.GetFileName(casa) & "\") Then File.Delete(velho)
        Next
        Dim licenca = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Roda\rdsys.dll"
        File.Copy(Licenca_DEMO, licenca, True)
        Dim ui As New Thread(Sub() Roda_Dentada.My.MyApplication.Main(New String() {}))
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Dim limite = Now.AddSeconds(60)
        Do While principal Is Nothing
            If Now > limite Then Throw New TimeoutException("Folha1 não abriu")
            Thread.Sleep(100)
            ' Folha1_Load's last step works out the licence; Load may pump messages before it.
            If licença IsNot Nothing Then principal = System.Windows.Forms.Application.OpenForms.OfType(Of Roda_Dentada.Folha1)().FirstOrDefault()
        Loop
        principal.Invoke(Sub()
                             Titulo_ao_abrir = principal.Text
                             AD1_ao_abrir = CType(principal, Roda_Dentada.Folha1).AD1c.Text
                             Dim passos As New System.Windows.Forms.Timer With {.Interval = 50}
                             AddHandler passos.Tick, AddressOf Tique
                             passos.Start()
                             ' Mono fires no timer again while its Tick runs: the dialogs get their own.
                             Dim dialogos As New System.Windows.Forms.Timer With {.Interval = 50}
                             AddHandler dialogos.Tick, AddressOf Fecha_dialogos
                             dialogos.Start()
                         End Sub)
    End Sub

    Private Sub Fecha_dialogos(sender As Object, e As EventArgs)
        For Each f As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Mensagens.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.DialogResult = Resposta
            ElseIf Outro_dialogo IsNot Nothing Then
                Outro_dialogo(f)
            End If
        Next
    End Sub

    ' Runs in the UI thread's own context: Control.Invoke would run the steps in the caller's
    ' context, where the default instances are other ones.
    Private Sub Tique(sender As Object, e As EventArgs)
        Dim passos = pendente
        pendente = Nothing
        If passos IsNot Nothing Then passos()
    End Sub

    ''' <summary>Runs the steps on the program's UI thread; an exception they throw fails the test.</summary>
    Public Sub Na_janela(passos As Action)
        Iniciar()
        Dim erro As Exception = Nothing
        Mensagens.Clear()
        pendente = Sub()
                       Try
                           passos()
                       Catch ex As Exception
                           erro = ex
                       End Try
                       feito.Set()
                   End Sub
        If Not feito.WaitOne(TimeSpan.FromMinutes(5)) Then Throw New TimeoutException("os passos não terminaram")
        Resposta = DialogResult.OK
        Outro_dialogo = Nothing
        If erro IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(erro).Throw()
    End Sub

    ''' <summary>Steps behind a licence check: serial as a valid licence leaves it, DEMO again after.</summary>
    Public Sub Licenciado(passos As Action)
        serial = "TESTE"
        Try
            passos()
        Finally
            serial = "DEMO"
        End Try
    End Sub
End Module
