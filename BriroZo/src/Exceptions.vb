' Shared error helpers and a set of exception types with preset messages. RaiseGenericException
' shows a message box and returns Nothing, so it can stand in an expression. CheckForNullArguments
' checks value/name pairs in one call. The nested exception classes build their messages from an
' enum value, an object's type, a file name or a member and class name.
Imports System.ComponentModel
Imports System.IO

Public Module Exceptions

    Public Function RaiseGenericException(Optional ByVal ex As Exception = Nothing) As Object
        MsgBox("An error has occurred, but the application's full error handling has not yet been implemented." & vbCrLf & _
               "This message will be replaced by a more informative message before final release." & vbCrLf & vbCrLf & _
               "Please notify the development team of this exact message:" & vbCrLf & vbCrLf & _
               If(ex IsNot Nothing, ex.Message, String.Empty), MsgBoxStyle.Exclamation, "Generic Error - Handling Not Completed")
        Return Nothing
    End Function

    ''' <summary>
    ''' Arguments alternate value then parameter name, for example (path, "path", list, "list"); the
    ''' name after the first Nothing value becomes the ArgumentNullException parameter name.
    ''' </summary>
    Public Sub CheckForNullArguments(ByVal ParamArray ParamInfo() As Object)
        For i As Integer = 0 To ParamInfo.Length - 1 Step 2
            If ParamInfo(i) Is Nothing Then Throw New ArgumentNullException(CStr(ParamInfo(i + 1)))
        Next
    End Sub


#Region "Exception Classes"

    Public Class EnumValueNotDefinedException : Inherits InvalidEnumArgumentException
        Private Const MessageFormat As String = "The value {0} is not defined for the enumeration '{1}'"
        Public Sub New(ByVal e As [Enum])
            ' The message shows the raw value and the enum's type name.
            MyBase.New(String.Format(MessageFormat, e, e.GetType.Name))
        End Sub
    End Class

    Public Class EnumValueNotAllowedException : Inherits InvalidEnumArgumentException
        Private Const MessageFormat As String = "The value {0} is not allowed in this context"
        Public Sub New(ByVal e As [Enum])
            ' Enum.GetName returns Nothing for a value not defined in the enum, which leaves the
            ' placeholder empty.
            MyBase.New(String.Format(MessageFormat, [Enum].GetName(e.GetType, e)))
        End Sub
        Public Sub New(ByVal e As [Enum], ByVal Message As String)
            ' Message is a format string whose {0} receives the enum member name.
            MyBase.New(String.Format(Message, [Enum].GetName(e.GetType, e)))
        End Sub
    End Class

    Public Class OperationNotSupportedForObjectException : Inherits InvalidOperationException
        Public Sub New(ByVal obj As Object)
            MyBase.New("This operation is not supported for objects of type " & obj.GetType.Name)
        End Sub
    End Class

    Public Class FileNotFoundException : Inherits System.IO.FileNotFoundException
        Public Sub New(ByVal File As FileInfo)
            ' The full path of the FileInfo is used as the file name of the exception.
            MyBase.New(GetMessage, File.FullName)
        End Sub
        Public Sub New(ByVal FileName As String)
            MyBase.New(GetMessage, FileName)
        End Sub
        Private Shared Function GetMessage() As String
            Return "File Not Found"
        End Function
    End Class

    Public Class MustOverrideMemberException : Inherits Exception
        Public Sub New(ByVal MemberName As String, ByVal BaseClassName As String)
            MyBase.New(GetMessage(MemberName, BaseClassName))
        End Sub
        Private Shared Function GetMessage(ByVal MemberName As String, ByVal BaseClassName As String) As String
            Return String.Format("This member {0} must be overrided in the base class {1}", MemberName, BaseClassName)
        End Function
    End Class

#End Region

End Module
