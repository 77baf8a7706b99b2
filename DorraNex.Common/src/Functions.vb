Option Compare Text

Imports System.Windows.Forms
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Enums
Imports BriroZo
Imports BriroZo.Data


Public Class Functions

   'allow users to disable sounds, depending on their taste... or mood...
   Private Shared _SupressSounds As Boolean = False

   Private Sub New()
   End Sub

   Public Shared Property SupressSounds As Boolean
      Get
         Return _SupressSounds
      End Get
      Set(value As Boolean)
         _SupressSounds = value
      End Set
   End Property

   Public Shared Sub PlaySound(SoundToPlay As String)
      If Not _SupressSounds Then
         Multimedia.PlaySoundFile(Globals.AppInfo().Dirs.SoundsDir(SoundToPlay).FullName, True)
      End If
   End Sub

#Region "Simple Actions"
   Public Shared Function SimpleRename(Item As IVBaseItem) As Boolean
      Dim strName As String = Item.Name

      If Item.ReadOnly Then
         MsgBox("You cannot rename the " & Item.IVTypeName(IVTypeNameFormatEnum.Singular) & " '" & Item.Name & "' because it is marked as read-only.", _
               MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Rename Not Allowed")
      Else
         Do
            strName = InputBox("Type the new name for the " & Item.IVTypeName(IVTypeNameFormatEnum.Singular) & ":", _
                                 "Rename " & Item.IVTypeName(IVTypeNameFormatEnum.Singular), strName).Trim()

            'if user cancels, exit
            If strName.Length = 0 Then Exit Function

            Try
               Item.Name = strName
               Exit Do
            Catch
               MsgBox(String.Format("The name '{0}' is already in use by another {1}." & vbCrLf & _
                                    "Please choose a different name and try again.", strName, Item.IVTypeName(IVTypeNameFormatEnum.Singular)), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, String.Format("{0} Name Already In Use", Item.IVTypeName(IVTypeNameFormatEnum.Singular)))
            End Try
         Loop
         Return True
      End If
   End Function

   Public Shared Function SimpleDelete(Item As IVBaseItem) As Boolean
      Dim strName As String = Item.Name

      If Item.ReadOnly Then
         MsgBox("You cannot delete the '" & Item.Name & "' " & Item.IVTypeName(IVTypeNameFormatEnum.Singular) & ".", _
               MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Delete Not Allowed")
      Else
         If MsgBox("You are about to delete the following " & Item.IVTypeName(IVTypeNameFormatEnum.Singular) & ":" & vbCrLf & vbCrLf & Item.Name & vbCrLf & vbCrLf & _
                   "Are you sure?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Confirm " & Item.IVTypeName(IVTypeNameFormatEnum.Singular) & " Delete") <> MsgBoxResult.No Then

            Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor
            Item.Delete()
            Cursor.Current = Cursors.Default
            Return True
         End If
      End If
   End Function


   Public Shared Function ConfirmDelete(ByVal ParentForm As Form, ByVal ItemToDelete As IVBaseItem) As Boolean
      If ConfirmDeleteDialog.Prompt(ItemToDelete, ParentForm) = DialogResult.OK Then
         Application.DoEvents()
         Cursor.Current = Cursors.WaitCursor
         ItemToDelete.Delete()
         Cursor.Current = Cursors.Default
         Return True
      Else
         Return False
      End If
   End Function

   Public Shared Function SimpleAdd(Items As IVBaseItemsCollection, Optional Position As Integer = 0) As String
      Dim strName As String
      Do
         strName = InputBox("Type a name for the new " & Items.IVTypeName(IVTypeNameFormatEnum.Singular) & ":", _
                                   "Create New " & Items.IVTypeName(IVTypeNameFormatEnum.Singular), strName).Trim()

         If strName.Length = 0 Then Return Nothing

         If BriroZo.Utils.Data.FindRowIndexByField(Items.DataTable, "Name", strName) = -1 Then
            Exit Do
         Else
            MsgBox("The name '" & strName & "' is already in use by another " & Items.IVTypeName(IVTypeNameFormatEnum.Singular) & "." & vbCrLf & _
                   "Please choose a different name and try again.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, String.Format("{0} Name Already In Use", Items.IVTypeName(IVTypeNameFormatEnum.Plural)))
         End If
      Loop

      Return Items.Add(strName, Position)
   End Function

#End Region


End Class
