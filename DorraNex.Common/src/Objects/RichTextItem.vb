Option Compare Text

Imports System.IO
Imports BriroZo


Namespace Objects
   Public MustInherit Class RichTextItem
      Inherits IVBaseItem

      Protected m_ContentFile As FileInfo
      Protected m_Contents As String

      ''' <summary>
      ''' Looks for Content.rtf in the base class's Directory without requiring it; m_Contents stays
      ''' Nothing when the file is absent.
      ''' </summary>
      Protected Friend Sub New(ContainingCollection As IVBaseItemsCollection, Key As String)
         MyBase.New(ContainingCollection, Key)
         m_ContentFile = BriroZo.Utils.IO.GetFileInDir(Directory, "Content.rtf", False)
         If m_ContentFile.Exists Then m_Contents = BriroZo.Utils.IO.ReadTextFileContents(m_ContentFile)
      End Sub

      Public Property Content As String
         Get
            Return m_Contents
         End Get
         Set(value As String)
            ' The cached text is updated and then written straight to disk, so every assignment
            ' rewrites the file.
            m_Contents = value
            BriroZo.Utils.IO.WriteTextFileContents(m_ContentFile, m_Contents)
         End Set
      End Property

   End Class
End Namespace
