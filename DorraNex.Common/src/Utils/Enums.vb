' Turns a document type into display text in singular, plural or possessive form.
Option Explicit On 
Option Strict On

Imports DorraNex.Common.Enums
Imports BriroZo.Enums

Namespace Utils
    Public Class Enums


        ''' <summary>
        ''' Forms, Contracts, Letters and SendLetter share values with the three base members, so
        ''' they hit the same cases; e.g. SendLetter with PluralPossessive returns "Letters'". Any
        ''' other document value, or a NameType value with no case here, falls through to the
        ''' exception.
        ''' </summary>
        Public Shared Function GetDocumentTypeName(ByVal DocumentType As DorraNex.Common.Enums.DocumentType, _
            ByVal NameType As NameTypeEnum) As String

            Select Case DocumentType
                Case Common.Enums.DocumentType.Form
                    Select Case NameType
                        Case NameTypeEnum.Singular
                            Return "Form"
                        Case NameTypeEnum.Plural
                            Return "Forms"
                        Case NameTypeEnum.SinglePossessive
                            Return "Form's"
                        Case NameTypeEnum.PluralPossessive
                            Return "Forms'"
                    End Select
                Case Common.Enums.DocumentType.Contract
                    Select Case NameType
                        Case NameTypeEnum.Singular
                            Return "Contract"
                        Case NameTypeEnum.Plural
                            Return "Contracts"
                        Case NameTypeEnum.SinglePossessive
                            Return "Contract's"
                        Case NameTypeEnum.PluralPossessive
                            Return "Contracts'"
                    End Select
                Case Common.Enums.DocumentType.Letter
                    Select Case NameType
                        Case NameTypeEnum.Singular
                            Return "Letter"
                        Case NameTypeEnum.Plural
                            Return "Letters"
                        Case NameTypeEnum.SinglePossessive
                            Return "Letter's"
                        Case NameTypeEnum.PluralPossessive
                            Return "Letters'"
                    End Select
            End Select

            ' Reached for an unmatched document type or name form; the exception carries no
            ' message.
            Throw New ArgumentException
        End Function


    End Class
End Namespace
