Imports NUnit.Framework
Imports NUnit.Framework.Interfaces

' Every test on the one STA thread: Mono's WindowsFormsSynchronizationContext posts to the thread that
' first used it, so a worker's completion, started from a test on another thread, waits for that one.
<Assembly: Apartment(Threading.ApartmentState.STA)>
<Assembly: CommonJobs.CloseUnansweredDialogs()>

Namespace CommonJobs
    ''' <summary>
    ''' Answers a dialog that the code under test opens modally: Act runs on the first visible form
    ''' that fits once the dialog's own message loop is running. A dialog that Act opens in turn is
    ''' answered by a WhenShown set up in Act before it.
    ''' </summary>
    Friend Module Modal
        Public Sub WhenShown(Of T As Form)(ByVal Act As Action(Of T))
            WhenShown(Function(F) TypeOf F Is T, Sub(F) Act(DirectCast(F, T)))
        End Sub

        ''' <summary>Mono's own dialogs (file dialogs, message boxes) by their form's type name.</summary>
        Public Sub WhenShown(ByVal TypeName As String, ByVal Act As Action(Of Form))
            WhenShown(Function(F) F.GetType().Name = TypeName, Act)
        End Sub

        Public Sub WhenShown(ByVal Fits As Func(Of Form, Boolean), ByVal Act As Action(Of Form))
            StartWatchdog()
            Dim Tick As New Timer With {.Interval = 50}
            AddHandler Tick.Tick, Sub()
                                      Dim Dlg As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(F) F.Visible AndAlso Fits(F))
                                      If Dlg Is Nothing Then Return
                                      Tick.Stop()
                                      Tick.Dispose()
                                      Act(Dlg)
                                  End Sub
            Tick.Start()
        End Sub

        <ThreadStatic()> Private Watchdog As Timer
        <ThreadStatic()> Private Seen As Form()

        ''' <summary>
        ''' A dialog nobody answers (an unexpected message box) would hold the test run: one still
        ''' open at two checks 15 seconds apart is closed, and the test goes on to fail.
        ''' Every test starts it (CloseUnansweredDialogsAttribute), also one that answers no dialog.
        ''' </summary>
        Friend Sub StartWatchdog()
            If Watchdog IsNot Nothing Then Return
            Watchdog = New Timer With {.Interval = 15000}
            Seen = New Form() {}
            AddHandler Watchdog.Tick, Sub()
                                          Dim Open As Form() = Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Visible AndAlso F.Modal).ToArray()
                                          For Each F As Form In Open.Intersect(Seen).ToArray()
                                              F.Close()
                                          Next
                                          Seen = Open
                                      End Sub
            Watchdog.Start()
        End Sub

        ''' <summary>Mono's file dialog: the file name typed in its name box, then Save/Open.</summary>
        Public Sub ChooseFile(ByVal Dialog As Form, ByVal FileName As String)
            Dialog.Controls.OfType(Of ComboBox)().First(Function(C) C.GetType() Is GetType(ComboBox) AndAlso C.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
            Dialog.AcceptButton.PerformClick()
        End Sub

        Public Function Find(Of T As Control)(ByVal Parent As Control, ByVal Name As String) As T
            Return DirectCast(Parent.Controls.Find(Name, True)(0), T)
        End Function

        Public ReadOnly Connection As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")

        Public Sub UseStandIn()
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Connection
        End Sub

        ''' <summary>The editors' text boxes need the mouse menus, which the program sets up at its start.</summary>
        Public Sub UseDynamicMenus()
            Dim Store As String = Nothing
            Try
                BriroZo.DynamicMenus.DynamicMenuData.InitializeDynamicMenus(Function() Store, Sub(XML As String) Store = XML)
            Catch ex As Exception
                ' Already set by an earlier fixture in this process.
            End Try
        End Sub
    End Module

    <AttributeUsage(AttributeTargets.Assembly)> Friend NotInheritable Class CloseUnansweredDialogsAttribute
        Inherits Attribute
        Implements ITestAction

        Public Sub BeforeTest(ByVal Test As ITest) Implements ITestAction.BeforeTest
            StartWatchdog()
        End Sub

        Public Sub AfterTest(ByVal Test As ITest) Implements ITestAction.AfterTest
        End Sub

        Public ReadOnly Property Targets As ActionTargets Implements ITestAction.Targets
            Get
                Return ActionTargets.Test
            End Get
        End Property
    End Class
End Namespace
