Option Compare Text

Imports System.IO
Imports BriroZo
Imports BriroZo.Utils.Data
Imports DorraNex.Common.DataSets

Public Class Options
   Public Shared ReadOnly DataFile As FileInfo
   'private global for the options dataset
   Private Shared dsMain As New OptionsDataSet()

   Shared Sub New()
      'set the global dataset based on inspect-edit's options (inspect-edit's option
      'file is the only one that will have users options, due to the nature of the file:
      'this class's data file contains data that's common to all vue applications)
      DataFile = Globals.AppInfo().Dirs.SettingsDir("CommonOptions.dat", False)
      'load our options here, so that ALL Vue applications have their
      'options manipulated before assigning them to the specific app-level options!
      Reload()
   End Sub

   Private Sub New()
   End Sub

   Public Shared Sub Reload()
      'clear our existing data
      dsMain.Clear()
      'update our temp reference to the data file
      With DataFile
         'refresh the file info
         .Refresh()
         'load the data only if the dataset exists
         If .Exists Then dsMain.ReadXml(.FullName)
      End With
      'setup the defaults in case we don't have any data yet
      InitFirstRow(dsMain.CommonOptions)
   End Sub

   Public Shared Sub Save()
      'save the dataset to disk!
      dsMain.WriteXml(DataFile.FullName)
   End Sub

   Public Shared ReadOnly Property CommonOptions() As OptionsDataSet.CommonOptionsRow
      Get
         Return dsMain.CommonOptions(0)
      End Get
   End Property

End Class
