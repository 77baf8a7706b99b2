' Reads and writes named application text blocks through one shared table adapter, keyed either by
' a plain string or by an ApplicationTextKey whose enum name becomes the key string. The class has
' only shared members and a private constructor, so every caller goes through the same adapter. A
' write first asks the adapter whether the key exists, then updates the existing entry or inserts
' a new one.
Option Explicit On 
Option Strict On
Option Infer Off

Namespace Objects

    #Region "Enum selection of text fields"
    Public Enum ApplicationTextKey
        Certifications
        SummaryDisclaimer
        GeneralDisclaimer
        OwnershipRights
        ReportFooter
    End Enum

    #End Region

    ''' <summary>
    ''' This class manages accessing/changing text content.
    ''' </summary>
    Public NotInheritable Class ApplicationTextManager
        Shared ReadOnly s_Adapter As New DAL.DefaultApplicationTextAccessTableAdapters.ApplicationTextTableAdapter

        ''' <summary>
        ''' The constrctor is private so that this is not instantiable
        ''' </summary>
        Private Sub New()
        End Sub

        #Region "Private helper functions"

        ''' <summary>
        ''' For example, ApplicationTextKey.ReportFooter gives the key string "ReportFooter".
        ''' </summary>
        Private Shared Function GetName(ByVal Key As ApplicationTextKey) As String
            Return [Enum].GetName(GetType(ApplicationTextKey), Key)
        End Function

        #End Region

        #Region "Public interface"

        Public Shared Property Item(ByVal KeyName As String) As String
            Get
                Return DirectCast(s_Adapter.GetApplicationTextContent(KeyName), String)
            End Get
            Set(ByVal Value As String)
                ' Update takes the content, Nothing and then the key, while Insert takes the key,
                ' the content and then Nothing, so the argument order differs between the two
                ' calls.
                If CBool(s_Adapter.ApplicationTextExists(KeyName)) Then
                    s_Adapter.Update(Value, Nothing, KeyName)
                Else
                    s_Adapter.Insert(KeyName, Value, Nothing)
                End If
            End Set
        End Property

        Public Shared Property Item(ByVal Key As ApplicationTextKey) As String
            Get
                Return Item(GetName(Key))
            End Get
            Set(ByVal Value As String)
                Item(GetName(Key)) = Value
            End Set
        End Property

        #End Region
    End Class
End Namespace
