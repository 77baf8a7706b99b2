Namespace CommonJobs
    ''' <summary>
    ''' Answers a dialog that the code under test opens modally: Act runs on the first visible form
    ''' of type T once the dialog's own message loop is running.
    ''' </summary>
    Friend Module Modal
        Public Sub WhenShown(Of T As Form)(ByVal Act As Action(Of T))
            Dim Tick As New Timer With {.Interval = 50}
            AddHandler Tick.Tick, Sub()
                                      Dim Dlg As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(F) F.Visible)
                                      If Dlg Is Nothing Then Return
                                      Tick.Stop()
                                      Tick.Dispose()
                                      Act(Dlg)
                                  End Sub
            Tick.Start()
        End Sub

        Public Function Find(Of T As Control)(ByVal Parent As Control, ByVal Name As String) As T
            Return DirectCast(Parent.Controls.Find(Name, True)(0), T)
        End Function

        Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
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
End Namespace
