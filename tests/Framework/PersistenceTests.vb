Imports System.IO
Imports System.Reflection
Imports NUnit.Framework
Imports BriroZo.Persistence

Namespace Framework
    ''' <summary>Program options and company info are kept through BriroZo.Persistence.</summary>
    <TestFixture()> Public Class PersistenceTests

        ''' <summary>Properties written the way DorraNex.Common's option and company classes write them.</summary>
        Private Class Options
            Inherits FilePersistedObjectBase
            Public Sub New(ByVal FileName As String)
                MyBase.New(FileName, NotSetBehavior.UseTypeDefault)
            End Sub
            Public Property Title() As String
                Get
                    Return CType(Me.Value(MethodBase.GetCurrentMethod), String)
                End Get
                Set(ByVal value As String)
                    Me.Value(MethodBase.GetCurrentMethod) = value
                End Set
            End Property
            Public Property Copies() As Integer
                Get
                    Return CType(Me.Value(MethodBase.GetCurrentMethod), Integer)
                End Get
                Set(ByVal value As Integer)
                    Me.Value(MethodBase.GetCurrentMethod) = value
                End Set
            End Property
            ''' <summary>A section of options kept by its type, as ProgramOptionsBase.CommonOptions is.</summary>
            Public ReadOnly Property Printing() As PrintOptions
                Get
                    Return DirectCast(Me.Value(GetType(PrintOptions)), PrintOptions)
                End Get
            End Property
        End Class

        Public Class PrintOptions
            Inherits XMLPersistedObjectBase
            Public Property Header() As String
                Get
                    Return CType(Me.Value(MethodBase.GetCurrentMethod), String)
                End Get
                Set(ByVal value As String)
                    Me.Value(MethodBase.GetCurrentMethod) = value
                End Set
            End Property
        End Class

        Private Class Company
            Inherits DBPersistedObjectBase
            Public Sub New(ByVal Key As String)
                MyBase.New("Data Source=tcp:127.0.0.1,1;Initial Catalog=IVR5", Key, False)
            End Sub
            Public ReadOnly Property GetText() As String
                Get
                    Return GetCommand.CommandText
                End Get
            End Property
            Public ReadOnly Property SetText() As String
                Get
                    Return SetCommand.CommandText
                End Get
            End Property
        End Class

        <Test()> Public Sub FileObjectSavesAndReloadsItsValues()
            Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
            Try
                Dim First As New Options(FileName)
                First.Title = "Smith & Sons"
                First.Copies = 3
                First.Printing.Header = "Inspection Report"
                Assert.AreSame(First.Printing, First.Printing)
                First.Save()

                Dim Second As New Options(FileName)
                Assert.AreEqual("Smith & Sons", Second.Title)
                Assert.AreEqual(3, Second.Copies)
                Assert.AreEqual("Inspection Report", Second.Printing.Header)
            Finally
                File.Delete(FileName)
            End Try
        End Sub

        <Test()> Public Sub ALineBreakReadsBackAsOneLineBreak()
            Dim FileName As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
            Try
                Dim First As New Options(FileName)
                First.Title = "Smith & Sons" & vbCrLf & "Roofing"
                First.Save()
                ' An options file written on Windows ends its lines with CRLF.
                File.WriteAllText(FileName, File.ReadAllText(FileName).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))

                Dim Second As New Options(FileName)
                Assert.AreEqual("Smith & Sons" & vbCrLf & "Roofing", Second.Title)
            Finally
                File.Delete(FileName)
            End Try
        End Sub

        <Test()> Public Sub UnsetValuesGiveTheirTypeDefault()
            Dim Fresh As New Options(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml"))
            Assert.AreEqual(0, Fresh.Copies)
            Assert.IsNull(Fresh.Title)
        End Sub

        <Test()> Public Sub DatabaseObjectReadsAndWritesItsRowOfXMLObjects()
            Dim Info As New Company("O'Brien")
            Assert.AreEqual("SELECT [XML] FROM [XMLObjects] WHERE [Key] = N'O''Brien'", Info.GetText)
            StringAssert.Contains("INSERT INTO [XMLObjects] ([Key], [XML]) VALUES (N'O''Brien', @XML)", Info.SetText)
        End Sub
    End Class
End Namespace
