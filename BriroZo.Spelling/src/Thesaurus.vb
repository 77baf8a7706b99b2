' Extends the third-party thesaurus so lookups return a List(Of String), cut to at most Throttle
' entries (50 by default). A Throttle of Nothing means no cap. The Friend constructor means code
' outside this assembly gets the instance through Globals.MainThesaurus.
Imports System.Windows.Forms
Imports Keyoti.Thesaurus.Windows

Public NotInheritable Class Thesaurus
    Inherits Keyoti.Thesaurus.Windows.Thesaurus

    Friend Sub New()

    End Sub

    ''' <summary>
    ''' Nothing disables the cap.
    ''' </summary>
    Private p_Throttle As Nullable(Of Integer) = 50
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Property Throttle As Nullable(Of Integer)
        Get
            Return p_Throttle
        End Get
        Set(ByVal value As Nullable(Of Integer))
            p_Throttle = value
        End Set
    End Property

    Public Function GetSuggestions(ByVal Value As String) As Generic.List(Of String)
        Return Me.GetSuggestions(Value, Me.p_Throttle)
    End Function

    Public Function GetSuggestions(ByVal Value As String, ByVal MaxItems As Nullable(Of Integer)) As Generic.List(Of String)
        Dim newList As New Generic.List(Of String)
        Dim allSynonyms As ArrayList = Me.ThesaurusEngine.GetAllSynonyms(Value)
        Dim hasItems As Boolean = allSynonyms.Count > 0
        ' For example, 80 synonyms with MaxItems 50 keeps the first 50. With 30 synonyms, or with
        ' MaxItems set to Nothing, all are kept.
        Dim hasToThrottle As Boolean = hasItems AndAlso MaxItems.HasValue AndAlso allSynonyms.Count > MaxItems.Value
        If hasItems Then
            Dim rangeItems As ArrayList = allSynonyms
            If hasToThrottle Then rangeItems = allSynonyms.GetRange(0, CInt(MaxItems))
            ' ToArray with the String type needs every synonym to be a String. When there are no
            ' synonyms, the method returns an empty list rather than Nothing.
            newList.AddRange(DirectCast(rangeItems.ToArray(GetType(String)), String()))
        End If
        Return newList
    End Function
End Class
