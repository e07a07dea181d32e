Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The sign stand-in from stubs/ on the line: socat links its pseudo-terminal as COM1 in the working
''' folder, where the program opens it; Output holds what the stand-in printed.
''' </summary>
Public Class Sign
    Implements IDisposable
    Public ReadOnly Output As New List(Of String)
    Private ReadOnly socat As Process

    Public Sub New(Optional ByVal password As String = "", Optional ByVal key As String = "", Optional ByVal files As String = ".")
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        File.Delete("COM1")
        Dim standIn As String = "mono " & Path.Combine(Environment.CurrentDirectory, "SignStandIn.exe") & " --line COM1 --files " & files & If(key = "", "", " --key " & key) & If(password = "", "", " --password " & password)
        socat = Process.Start(New ProcessStartInfo("socat", "pty,link=COM1,raw,echo=0 ""EXEC:" & standIn & """") With {.UseShellExecute = False, .RedirectStandardError = True})
        AddHandler socat.ErrorDataReceived, Sub(s, e)
                                                SyncLock Output
                                                    If e.Data IsNot Nothing Then Output.Add(e.Data)
                                                End SyncLock
                                            End Sub
        socat.BeginErrorReadLine()
        WaitFor("ready")
    End Sub

    ''' <summary>Waits until the stand-in has printed a line holding the text, and returns it.</summary>
    Public Function WaitFor(ByVal text As String) As String
        For i As Integer = 1 To 100
            SyncLock Output
                Dim line As String = Output.FirstOrDefault(Function(l) l.Contains(text))
                If line IsNot Nothing Then Return line
            End SyncLock
            Threading.Thread.Sleep(100)
        Next
        Throw New TimeoutException("the sign stand-in did not print " & text & ": " & String.Join(" | ", Output))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_CommPort.Close()
        socat.Kill()
        socat.WaitForExit()
        File.Delete("COM1")
    End Sub
End Class

Public Module Program
    Private ReadOnly shown As New List(Of Form)

    Public ReadOnly Property Loader As String
        Get
            Return Path.Combine(Application.StartupPath, "loader.tmp")
        End Get
    End Property

    ''' <summary>
    ''' Runs the action; each message box that opens meanwhile is closed and its text returned, and
    ''' each other modal dialog is handed to answer, which closes it (closed at once without one).
    ''' </summary>
    Public Function Run(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        If answer Is Nothing Then answer = Sub(f) f.Close()
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If Not f.Modal OrElse Not seen.Add(f) Then Continue For
                                           Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           If text Is Nothing Then
                                               answer(f)
                                           Else
                                               texts.Add(CStr(text.GetValue(f)))
                                               f.Close()
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>Starts the main window as the program does, from the loader.tmp in place.</summary>
    Public Function Start(Optional ByRef messages As List(Of String) = Nothing) As frmMain
        frmMain.myDevices.Clear()
        Dim main As frmMain = GasPriceManager.My.MyProject.Forms.frmMain
        shown.Add(main)
        messages = Run(Sub() main.Show())
        Return main
    End Function

    ''' <summary>Disposes the windows that Start opened; unlike closing, that sends nothing to the sign.</summary>
    Public Sub CloseWindows()
        For Each f As Form In shown
            f.Dispose()
        Next
        shown.Clear()
        m_CommPort.Close()
        File.Delete(Loader)
    End Sub

    ''' <summary>Writes loader.tmp as the program saves it at exit.</summary>
    Public Sub Save(ByVal password As String, ByVal ParamArray labels As clsToSerialize())
        Dim all(255) As clsToSerialize
        For i As Integer = 0 To labels.Length - 1
            labels(i).ser_dev_Password = password
            labels(i).ser_dev_PortNumber = "1"
            all(i) = labels(i)
        Next
        Using stream As FileStream = File.Create(Loader)
            Call New BinaryFormatter().Serialize(stream, all)
        End Using
    End Sub

    ''' <summary>A saved price label with one display for each address.</summary>
    Public Function Label(ByVal description As String, ByVal price As String, ByVal ParamArray addresses As String()) As clsToSerialize
        Dim saved As New clsToSerialize With {.ser_dev_description = description, .ser_dev_GasPrice = price}
        For i As Integer = 0 To addresses.Length - 1
            saved.ser_dev_communicationDevices(i) = New clsDevice With {.gasAddress = addresses(i)}
        Next
        Return saved
    End Function

    ''' <summary>Raises a control's event as Windows Forms does, through its protected On... method.</summary>
    Public Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ''' <summary>The price labels the main window shows: each one's group box.</summary>
    Public Function Labels(ByVal main As frmMain) As List(Of GroupBox)
        Return main.PanelLabels.Controls.Cast(Of GroupBox).ToList()
    End Function
End Module
