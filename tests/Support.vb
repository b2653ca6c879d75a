Imports System.Diagnostics
Imports System.Reflection

''' <summary>
''' The unit stand-in behind socat on COM3 in the test folder, started as start.sh starts it, with
''' the tags given. Log holds what it wrote on stderr.
''' </summary>
Public Class Unit
    Implements IDisposable

    Public Const TWO_TAGS As String =
        "15693 E0040150A1B2C3D4 30313233 34353637 38393A3B 3C3D3E3F 40414243 44454647 48494A4B 4C4D4E4F 50515253 54555657 58595A5B 5C5D5E5F 60616263 64656667 68696A6B 6C6D6E6F 70717273 74757677 78797A7B 7C7D7E7F 80818283 84858687 88898A8B 8C8D8E8F 90919293 94959697 98999A9B 9C9D9E9F" & vbLf &
        "14443A 04A1B2C3D4E5F6 41424344 45464748 494A4B4C 4D4E4F50 51525354 55565758 595A5B5C 5D5E5F60"
    Public Const NO_TAG As String = ""

    Private ReadOnly m_Log As New List(Of String)
    Private ReadOnly m_Socat As Process

    Public Sub New(Optional ByVal tags As String = TWO_TAGS, Optional ByVal mode As String = "serial",
                   Optional ByVal version As String = "110", Optional ByVal model As String = "0402")
        File.WriteAllText("tags.txt", tags)
        File.Delete("COM3")
        Dim info As New ProcessStartInfo("socat", "PTY,link=COM3,raw,echo=0 ""EXEC:mono UnitStandIn.exe COM3 " & mode &
                                         " tags.txt " & version & " 131125 " & model & " 04D8 F101""")
        info.UseShellExecute = False
        info.RedirectStandardError = True
        info.RedirectStandardOutput = True
        m_Socat = Process.Start(info)
        AddHandler m_Socat.ErrorDataReceived, Sub(s, e)
                                                  SyncLock m_Log
                                                      If e.Data IsNot Nothing Then m_Log.Add(e.Data)
                                                  End SyncLock
                                              End Sub
        m_Socat.BeginErrorReadLine()
        Try
            WaitFor("START COM3 " & mode)
        Catch
            m_Socat.Kill()
            Throw
        End Try
    End Sub

    Public ReadOnly Property Log As String()
        Get
            SyncLock m_Log
                Return m_Log.ToArray()
            End SyncLock
        End Get
    End Property

    Public Sub WaitFor(ByVal line As String)
        WaitUntil(Function() Log.Contains(line))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", "-TERM " & m_Socat.Id).WaitForExit()
        m_Socat.WaitForExit()
        WaitFor("STOP COM3")
    End Sub
End Class

''' <summary>
''' Drives a program's window: its controls and members by name, and the message boxes and file
''' dialogs it opens.
''' </summary>
Public Module UI
    Private Const ANY As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>Creates and shows the main window of program exe, as its start does.</summary>
    Public Function Open(ByVal exe As String, ByVal form As String) As Form
        Dim f As Form = CType(Activator.CreateInstance(Assembly.LoadFrom(exe).GetType("ReaderSetting." & form)), Form)
        Assert.Empty(Messages(Sub() f.Show()))
        Pump(100)
        Return f
    End Function

    ''' <summary>A control or component of the form, by its name.</summary>
    Public Function Ctl(Of T)(ByVal form As Object, ByVal name As String) As T
        Return CType(form.GetType().GetProperty(name, ANY).GetValue(form, Nothing), T)
    End Function

    Public Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim type As Type = owner.GetType()
        Do While type.GetField(name, ANY) Is Nothing
            type = type.BaseType
        Loop
        Return CType(type.GetField(name, ANY).GetValue(owner), T)
    End Function

    ''' <summary>Calls one of the object's own methods, private and protected ones too.</summary>
    Public Function Run(ByVal owner As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return owner.GetType().GetMethod(name, ANY).Invoke(owner, args)
    End Function

    ''' <summary>Pumps the window's messages until done() holds, for 30 seconds at most.</summary>
    Public Sub WaitUntil(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(30)
        Do Until done() OrElse Now > until
            Pump(50)
        Loop
        Assert.True(done())
    End Sub

    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>
    ''' Runs action and returns the texts of the message boxes it opened, each closed as soon as it
    ''' shows; a file dialog that shows is given fileName and its OK button.
    ''' </summary>
    Public Function Messages(ByVal action As Action, Optional ByVal dialog As FileDialog = Nothing,
                             Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            texts.Add(Field(Of String)(f, "msgbox_text"))
                                            f.Close()
                                        End If
                                    Next
                                    If dialog IsNot Nothing AndAlso Field(Of Form)(dialog, "form").Visible Then
                                        Field(Of ComboBox)(dialog, "fileNameComboBox").Text = fileName
                                        Field(Of Button)(dialog, "openSaveButton").PerformClick()
                                    End If
                                End Sub
        closer.Start()
        Try
            action()
        Finally
            closer.Stop()
            closer.Dispose()
        End Try
        Return texts
    End Function
End Module

''' <summary>
''' A test of one program's window against its own unit stand-in; both end with the test.
''' </summary>
Public MustInherit Class ScreenTest
    Implements IDisposable

    Protected Unit As Unit
    Protected Form As Form

    Protected Sub Start(ByVal exe As String, ByVal formName As String, ByVal theUnit As Unit, Optional ByVal ini As String = Nothing)
        File.Delete(IniFile(exe))
        If ini IsNot Nothing Then File.WriteAllText(IniFile(exe), ini)
        Unit = theUnit
        Form = UI.Open(exe, formName)
    End Sub

    ''' <summary>The program's INI file: named after the assembly, beside it.</summary>
    Protected Shared Function IniFile(ByVal exe As String) As String
        Return Path.GetFullPath(Path.GetFileNameWithoutExtension(exe) & ".ini")
    End Function

    ''' <summary>A control or component of the window, by its name.</summary>
    Protected Function C(Of T)(ByVal name As String) As T
        Return Ctl(Of T)(Form, name)
    End Function

    ''' <summary>Clicks the button as a user does: its tab first, then the button itself.</summary>
    Protected Function Click(ByVal button As String, Optional ByVal dialog As FileDialog = Nothing,
                             Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim b As Button = C(Of Button)(button)
        Dim parent As Control = b.Parent
        Do While parent IsNot Nothing
            If TypeOf parent Is TabPage Then CType(parent.Parent, TabControl).SelectedTab = CType(parent, TabPage)
            parent = parent.Parent
        Loop
        Return Messages(Sub() b.PerformClick(), dialog, fileName)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        If Unit IsNot Nothing Then Unit.Dispose()
    End Sub
End Class
