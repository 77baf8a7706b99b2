Option Strict On
Option Explicit On
Option Infer Off

Imports BriroZo.Persistence

Namespace Objects
    ''' <summary>
    ''' Company details stored through the database-persisted base using the main connection string.
    ''' Every property follows the same get/set pattern.
    ''' </summary>
    Public Class CompanyInfo
        Inherits DBPersistedObjectBase

        Public Sub New()
            MyBase.New(My.Settings.MainConnectionString)
            ' Set in the constructor, so it is in place before any property of this instance is
            ' read.
            NotSetBehavior = NotSetBehavior.UseTypeDefault
        End Sub

        Public Property ContactName() As String
            Get
                ' Passes the running accessor rather than a name. The body is therefore identical
                ' in every property and identifies the value only by where it runs.
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the string properties, this holds an Image, and the getter casts whatever is
        ''' stored to Image.
        ''' </summary>
        Public Property LogoData() As System.Drawing.Image
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), System.Drawing.Image)
            End Get
            Set(ByVal value As System.Drawing.Image)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property TagLine() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property AddressStreet() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property AddressCity() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property AddressState() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property


        Public Property AddressZip() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property WebSite() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property EMail() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        ''' <summary>
        ''' Label and value come in numbered pairs. Only the shared number ties a caption to its
        ''' text, so keep each pair together when adding or removing one.
        ''' </summary>
        Public Property Phone1Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone1Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone2Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone2Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone3Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Phone3Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property


        ''' <summary>
        ''' Custom fields follow the same numbered label and value pairing as the phones.
        ''' </summary>
        Public Property Custom1Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Custom1Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Custom2Label() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

        Public Property Custom2Value() As String
            Get
                Return CType(Me.Value(System.Reflection.MethodBase.GetCurrentMethod), String)
            End Get
            Set(ByVal value As String)
                Me.Value(System.Reflection.MethodBase.GetCurrentMethod) = value
            End Set
        End Property

    End Class
End Namespace
