Imports System.Reflection

''' <summary>
''' Runs tests as the program runs: on an STA thread with its own default forms, pumping messages,
''' with taps raised on the controls and message boxes answered.
''' </summary>
Public Module Ui

    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private UiThread As Threading.Thread

    ''' <summary>
    ''' Runs the body on the one STA thread that all tests share, as the program has one UI thread,
    ''' and rethrows what it threw. Afterwards every form of the thread is closed, so the next test
    ''' gets new default instances.
    ''' </summary>
    Public Sub OnUiThread(ByVal body As Action)
        If UiThread Is Nothing Then
            UiThread = New Threading.Thread(
                Sub()
                    ' As Application.Run does, so that background work reports back on this thread.
                    Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                    For Each job As Action In Work.GetConsumingEnumerable()
                        job()
                    Next
                End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(Threading.ApartmentState.STA)
            UiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim finished As New Threading.ManualResetEventSlim()
        Work.Add(
            Sub()
                Try
                    FreshDevice()
                    body()
                Catch ex As Exception
                    failure = ex
                Finally
                    Dim forms As Object = XP_Mod.My.MyProject.Forms
                    Dim leftOver As New List(Of Form)(Application.OpenForms.Cast(Of Form))
                    For Each field As FieldInfo In forms.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                        If TypeOf field.GetValue(forms) Is Form Then leftOver.Add(field.GetValue(forms))
                    Next
                    For Each form As Form In leftOver
                        StopTimers(form)
                        form.Dispose()
                    Next
                    finished.Set()
                End Try
            End Sub)
        finished.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' The designers make their timers outside any container, so closing a form leaves them
    ''' running: a trial timer would still fire in a later test.
    ''' </summary>
    Public Sub StopTimers(ByVal owner As Control)
        For Each field As FieldInfo In owner.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If TypeOf field.GetValue(owner) Is Timer Then CType(field.GetValue(owner), Timer).Enabled = False
        Next
        For Each child As Control In owner.Controls
            StopTimers(child)
        Next
    End Sub

    ''' <summary>
    ''' Puts the device back as the layout script leaves it: no stored settings or icon positions,
    ''' no desktop shortcuts, an empty log of started programs, full battery, a flat sensor and an
    ''' unrotated screen.
    ''' </summary>
    Private Sub FreshDevice()
        For Each name As String In XP_Mod.SplashForm.mySettingsPath.GetValueNames()
            If name <> "InstalledDir" Then XP_Mod.SplashForm.mySettingsPath.DeleteValue(name)
        Next
        Using positions As Microsoft.Win32.RegistryKey = XP_Mod.SplashForm.mySettingsPath.OpenSubKey("Desktop", True)
            For Each name As String In positions.GetValueNames()
                positions.DeleteValue(name)
            Next
        End Using
        Dim desktop As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Desktop")
        If Directory.Exists(desktop) Then Directory.Delete(desktop, True)
        File.Delete(StartsLog)
        Microsoft.WindowsMobile.Status.SystemState.PowerBatteryStrength = Microsoft.WindowsMobile.Status.BatteryLevel.VeryHigh
        GSensorSDK.HTCGSensor.Vector = New GSensorSDK.GVector()
        Microsoft.WindowsCE.Forms.SystemSettings.ScreenOrientation = Microsoft.WindowsCE.Forms.ScreenOrientation.Angle0
    End Sub

    ''' <summary>
    ''' The thread's default MainForm, shown and loaded, as SplashForm shows it.
    ''' </summary>
    Public Function StartMainForm() As XP_Mod.MainForm
        Dim main As XP_Mod.MainForm = XP_Mod.My.MyProject.Forms.MainForm
        main.Show()
        Pump()
        Return main
    End Function

    Public Sub Pump(Optional ByVal milliseconds As Integer = 50)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Now < until
    End Sub

    Public Sub PumpUntil(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(20)
        While Not done() AndAlso Now < until
            Pump(20)
        End While
        Assert.True(done(), "timed out")
    End Sub

    ''' <summary>
    ''' Calls a control's protected OnX method, as the tap or the timer itself would.
    ''' </summary>
    Public Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Public Sub Tap(ByVal target As Control, Optional ByVal x As Integer = 1, Optional ByVal y As Integer = 1)
        Raise(target, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        Raise(target, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    Public Sub DoubleTap(ByVal target As Control)
        Raise(target, "OnDoubleClick", EventArgs.Empty)
    End Sub

    Public Sub Focus(ByVal list As ListView, ByVal name As String)
        Dim item As ListViewItem = list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name)
        item.Focused = True
        item.Selected = True
    End Sub

    Public Sub Activate(ByVal list As ListView, ByVal name As String)
        Focus(list, name)
        Raise(list, "OnItemActivate", EventArgs.Empty)
    End Sub

    Public Function Names(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(item) item.Text).ToArray()
    End Function

    Public Sub Tick(ByVal timer As Timer)
        Raise(timer, "OnTick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Runs the body while every message box that shows is answered with the named button, and
    ''' returns the messages in the order they showed.
    ''' </summary>
    Public Function Answering(ByVal button As String, ByVal body As Action) As List(Of String)
        Dim messages As New List(Of String)
        Dim watcher As New Timer With {.Interval = 20}
        AddHandler watcher.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible Then
                        messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                        ' A box without the named button is closed with its last one (No, Cancel).
                        Dim choices As List(Of Button) = box.Controls.OfType(Of Button).ToList()
                        Dim choice As Button = If(choices.FirstOrDefault(Function(c) c.Text.Replace("&", "") = button), choices.Last())
                        choice.PerformClick()
                        Exit For
                    End If
                Next
            End Sub
        watcher.Start()
        Try
            body()
            Pump(100)
        Finally
            watcher.Stop()
        End Try
        Return messages
    End Function

    ''' <summary>
    ''' A new empty folder for one test.
    ''' </summary>
    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "xpmod-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' The lines that the device's stand-in programs wrote since the log was last cleared.
    ''' </summary>
    Public Const StartsLog As String = "/tmp/device-starts.log"

    Public Function DeviceStarts() As String()
        If Not File.Exists(StartsLog) Then Return New String() {}
        Return File.ReadAllLines(StartsLog)
    End Function

    ''' <summary>
    ''' Writes a program that, like the device's stand-ins, logs "name [argument] ..." when started.
    ''' </summary>
    Public Function NewProgram(ByVal fileName As String) As String
        File.WriteAllText(fileName, "#!/bin/sh" & vbLf & "line='" & Path.GetFileName(fileName) & "'; for a in ""$@""; do line=""$line [$a]""; done" & vbLf & "echo ""$line"" >> " & StartsLog & vbLf)
        Process.Start("chmod", "+x """ & fileName & """").WaitForExit()
        Return fileName
    End Function

    ''' <summary>
    ''' Waits for the device's log to hold the line, as started programs write it in their own time.
    ''' </summary>
    Public Sub AssertStarted(ByVal line As String)
        Dim until As Date = Now.AddSeconds(10)
        While Not DeviceStarts().Contains(line) AndAlso Now < until
            Pump(20)
        End While
        Assert.Contains(line, DeviceStarts())
    End Sub

    ''' <summary>
    ''' A shortcut file as the program writes it: the target's length, "#", the quoted target.
    ''' </summary>
    Public Sub WriteShortcut(ByVal fileName As String, ByVal target As String)
        File.WriteAllText(fileName, target.Length & "#""" & target & """" & vbLf)
    End Sub
End Module
