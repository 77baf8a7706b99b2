Option Compare Text

Imports DorraNex.Common.DAL

Public Class R4RealtorImporter
    Inherits Common.Imports.ImporterBase

    ''' <summary>
    ''' Set by BeginImport from the object it is given; ProcessContact reads its name for warnings
    ''' and event arguments, so BeginImport must run before any ProcessContact call.
    ''' </summary>
    Private ContactListFile As IO.FileInfo
    ''' <summary>
    ''' Loads all contact types once per BeginImport so the type can be picked by name.
    ''' </summary>
    Private ContactTypesAdapter As New ContactsAccessTableAdapters.ContactTypesTableAdapter
    ''' <summary>
    ''' Writes the link between each newly saved contact and the type chosen from the list file
    ''' name.
    ''' </summary>
    Private ContactsToContactTypesAdapter As New ContactsAccessTableAdapters.ContactsToContactTypesTableAdapter

    ''' <summary>
    ''' Holds one contact's fields in the same order as the ten lines of a block in its .txt file;
    ''' ProcessContact fills it, uses Name and Company for the duplicate lookup and uses
    ''' GetReportItem for warning text.
    ''' </summary>
    Public Structure R4RealtorStruct
        Public Name As String
        Public Company As String
        Public AddressStreet As String
        Public AddressCity As String
        Public AddressState As String
        Public AddressZip As String
        Public PhoneBusiness As String
        Public PhoneFax As String
        Public PhoneMobile As String
        Public Email1 As String

        ''' <summary>
        ''' Sets all ten fields to String.Empty before a new block is read into the value.
        ''' </summary>
        Public Sub Init()
            Name = String.Empty
            Company = String.Empty
            AddressStreet = String.Empty
            AddressCity = String.Empty
            AddressState = String.Empty
            AddressZip = String.Empty
            PhoneBusiness = String.Empty
            PhoneFax = String.Empty
            PhoneMobile = String.Empty
            Email1 = String.Empty
        End Sub

        ''' <summary>
        ''' True only when every one of the ten fields is null or empty; a single filled field makes
        ''' it False.
        ''' </summary>
        Public Function IsEmpty() As Boolean
            If String.IsNullOrEmpty(Name) AndAlso _
               String.IsNullOrEmpty(Company) AndAlso _
               String.IsNullOrEmpty(AddressStreet) AndAlso _
               String.IsNullOrEmpty(AddressCity) AndAlso _
               String.IsNullOrEmpty(AddressState) AndAlso _
               String.IsNullOrEmpty(AddressZip) AndAlso _
               String.IsNullOrEmpty(PhoneBusiness) AndAlso _
               String.IsNullOrEmpty(PhoneFax) AndAlso _
               String.IsNullOrEmpty(PhoneMobile) AndAlso _
               String.IsNullOrEmpty(Email1) Then
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Starts from Nothing, and concatenating onto Nothing gives just the leading line break,
        ''' so the block begins on a new line under the warning it is appended to. For example, Name
        ''' "A", Company "B" and the rest empty give a line break, A, line break, B, then eight more
        ''' line breaks with nothing between them.
        ''' </summary>
        Public Function GetReportItem() As String
            Dim sRealtorItem As String = Nothing

            sRealtorItem += ControlChars.NewLine & Name & ControlChars.NewLine
            sRealtorItem += Company & ControlChars.NewLine
            sRealtorItem += AddressStreet & ControlChars.NewLine
            sRealtorItem += AddressCity & ControlChars.NewLine
            sRealtorItem += AddressState & ControlChars.NewLine
            sRealtorItem += AddressZip & ControlChars.NewLine
            sRealtorItem += PhoneBusiness & ControlChars.NewLine
            sRealtorItem += PhoneFax & ControlChars.NewLine
            sRealtorItem += PhoneMobile & ControlChars.NewLine
            sRealtorItem += Email1

            Return sRealtorItem
        End Function

    End Structure

    ''' <summary>
    ''' Carries the list file name without its extension, and the saved
    ''' contact's name.
    ''' </summary>
    Public Class ImportedRealtorEventArgs
        Inherits System.EventArgs

        ''' <summary>
        ''' Filled with the list file name without extension, e.g. "Realtor" for Realtor.lst, not
        ''' with the contact type row's name.
        ''' </summary>
        Public ReadOnly contactType As String
        Public ReadOnly contactName As String
        Public Sub New(ByVal type As String, ByVal name As String)
            contactType = type
            contactName = name
        End Sub
    End Class

    ''' <summary>
    ''' Expects importObj to be the FileInfo of a list file; the DirectCast throws for any other
    ''' object.
    ''' </summary>
    Public Overrides Sub BeginImport(ByVal importObj As Object)
        Dim sr As IO.StreamReader = Nothing
        Dim line As String = String.Empty
        Dim contactTypesTable As ContactsAccess.ContactTypesDataTable = ContactTypesAdapter.GetData
        Dim selectedType As ContactsAccess.ContactTypesRow

        ContactListFile = DirectCast(importObj, IO.FileInfo)
        ' Realtor.lst maps to type Agent and referral.lst to Client; any other name shows a
        ' message and maps to Other. String.Equals compares ordinally, so the names must match
        ' exactly. GetValue(0) throws if no type row carries the wanted name, because Select then
        ' returns an empty array.
        If ContactListFile.Name.Equals("Realtor.lst") Then
            selectedType = DirectCast(contactTypesTable.Select(String.Format("TypeName = '{0}'", "Agent")).GetValue(0), DorraNex.Common.DAL.ContactsAccess.ContactTypesRow)
        ElseIf ContactListFile.Name.Equals("referral.lst") Then
            selectedType = DirectCast(contactTypesTable.Select(String.Format("TypeName = '{0}'", "Client")).GetValue(0), DorraNex.Common.DAL.ContactsAccess.ContactTypesRow)
        Else
            MsgBox("Unrecognized file name, R4RealterImportor.vb::BeginImport().  Classifying contact as type 'Other'")
            selectedType = DirectCast(contactTypesTable.Select(String.Format("TypeName = '{0}'", "Other")).GetValue(0), DorraNex.Common.DAL.ContactsAccess.ContactTypesRow)
        End If

        ' Each non-empty line is taken as a contact name whose files are looked up in the list
        ' file's folder; blank lines are skipped.
        Try
            sr = ContactListFile.OpenText
            While sr.EndOfStream = False
                line = sr.ReadLine
                If String.IsNullOrEmpty(line) = False Then
                    ProcessContact(ContactListFile.DirectoryName, line, selectedType)
                End If
            End While
        Catch e As IO.DirectoryNotFoundException
            ' A missing folder or file counts as a non-severe error and ends this list; any other
            ' exception ends it as a severe error.
            LogFile.WriteLine("ERROR:  Directory not found: {0}, {1} not imported", ContactListFile.DirectoryName, IO.Path.GetFileNameWithoutExtension(ContactListFile.Name))
            ImportResults.numNonSevereErrors += 1
            Return
        Catch e As IO.FileNotFoundException
            LogFile.WriteLine("ERROR:  File not found: {0}, {1} not imported", ContactListFile.FullName, IO.Path.GetFileNameWithoutExtension(ContactListFile.Name))
            ImportResults.numNonSevereErrors += 1
            Return
        Catch e As Exception
            LogFile.WriteLine("ERROR:  {0} when importing Contact {1}", e.Message, ContactListFile.Name)
            ImportResults.numSevereErrors += 1
            Return
        Finally
            ' Runs on every path through the Try, so the reader is closed and listeners hear that
            ' this list is finished even after an error.
            If sr IsNot Nothing Then
                sr.Close()
                sr.Dispose()
            End If
            RaiseEventImportComplete(Me)
        End Try
    End Sub

    ''' <summary>
    ''' Reads &lt;name&gt;.txt as consecutive ten-line blocks, one contact per block, so one file
    ''' can hold several contacts. The .nts and .jpg files are keyed only by the name, so every
    ''' saved block of that name gets the same notes and photo.
    ''' </summary>
    Private Sub ProcessContact(ByVal contactInfoPath As String, ByVal contactName As String, ByVal ContactType As ContactsAccess.ContactTypesRow)
        ' Static, so this instance keeps one collection across all calls; Load(True) still runs on
        ' every call.
        Static realtors As New ContactsAccess.ContactsCollection
        Dim contactInfo As IO.FileInfo = New IO.FileInfo(String.Format("{0}\{1}.txt", contactInfoPath, contactName))
        Dim noteInfo As IO.FileInfo = New IO.FileInfo(String.Format("{0}\{1}.nts", contactInfoPath, contactName))
        Dim photoInfo As IO.FileInfo = New IO.FileInfo(String.Format("{0}\{1}.jpg", contactInfoPath, contactName))
        Dim sr As IO.StreamReader = Nothing
        Dim notesReader As IO.StreamReader = Nothing
        Dim row As ContactsAccess.ContactsRow
        Dim line As R4RealtorStruct
        Dim realtorData As New ContactsAccess.ContactsDataTable
        Dim photoData As Byte() = Nothing
        ' Bounds handed to the resize call for the contact's photo.
        Dim photoSize As New Size(800, 800)
        Dim photoImage As Image = Nothing

        realtors.Load(True)
        Try
            sr = contactInfo.OpenText
            ' If the last block has fewer than ten lines, the remaining fields become Nothing,
            ' because ReadLine returns Nothing at end of stream.
            While sr.EndOfStream = False
                ' A fresh row is created for every block, whether or not it is saved later.
                row = realtors.CreateNewRow
                line.Init()
                line.Name = sr.ReadLine
                line.Company = sr.ReadLine
                line.AddressStreet = sr.ReadLine
                line.AddressCity = sr.ReadLine
                line.AddressState = sr.ReadLine
                line.AddressZip = sr.ReadLine
                line.PhoneBusiness = sr.ReadLine
                line.PhoneFax = sr.ReadLine
                line.PhoneMobile = sr.ReadLine
                line.Email1 = sr.ReadLine

                ' Only non-empty values are copied, so blank lines leave the row's columns as
                ' CreateNewRow set them.
                If String.IsNullOrEmpty(line.Name) = False Then row.Name = line.Name
                If String.IsNullOrEmpty(line.Company) = False Then row.Company = line.Company
                If String.IsNullOrEmpty(line.AddressStreet) = False Then row.AddressStreet = line.AddressStreet
                If String.IsNullOrEmpty(line.AddressCity) = False Then row.AddressCity = line.AddressCity
                If String.IsNullOrEmpty(line.AddressState) = False Then row.AddressState = line.AddressState
                If String.IsNullOrEmpty(line.AddressZip) = False Then row.AddressZip = line.AddressZip
                If String.IsNullOrEmpty(line.PhoneBusiness) = False Then row.PhoneBusiness = line.PhoneBusiness
                If String.IsNullOrEmpty(line.PhoneFax) = False Then row.PhoneFax = line.PhoneFax
                If String.IsNullOrEmpty(line.PhoneMobile) = False Then row.PhoneMobile = line.PhoneMobile
                If String.IsNullOrEmpty(line.Email1) = False Then row.Email1 = line.Email1

                realtorData.Rows.Clear()
                ' Looks up stored contacts with the same name and company, replacing the table
                ' created before the loop. Any match logs the block as a duplicate and skips it
                ' without saving.
                realtorData = realtors.TableAdapter.GetFilteredData(line.Name, Nothing, line.Company, Nothing)

                If realtorData.Rows.Count > 0 Then
                    LogFile.WriteLine("WARNING: Duplicate contact found in " + ContactListFile.Name + line.GetReportItem)
                    ImportResults.numWarnings += 1
                Else
                    ' Notes are read whole into the row; this reader is closed here and again
                    ' after the loop.
                    If noteInfo.Exists Then
                        notesReader = noteInfo.OpenText
                        row.Notes = notesReader.ReadToEnd
                        notesReader.Close()
                    End If

                    If photoInfo.Exists Then
                        ' Using disposes the source image. The resized copy is disposed only when
                        ' it is a separate object, after its JPEG bytes have been taken.
                        Using sourceImage As Image = Image.FromFile(photoInfo.FullName)
                            photoImage = BriroZo.Utils.GDI.ResizeImage(sourceImage, photoSize, BriroZo.Enums.ResizeModeEnum.MaintainAspectRatio, BriroZo.Enums.ImageResizeQuality.Low)
                            photoData = BriroZo.Utils.GDI.CreateByteArrayFromImage(photoImage, Imaging.ImageFormat.Jpeg)
                            If photoImage IsNot sourceImage Then photoImage.Dispose()
                        End Using
                        row.PhotoData = photoData
                    End If

                    ' The row is added and written through the adapter before the type link is
                    ' inserted, because the link uses row.ID.
                    realtors.AddRow(row)
                    realtors.TableAdapter.Update(row)
                    ContactsToContactTypesAdapter.Insert(row.ID, ContactType.ID)
                    ' Reports the list name without extension, e.g. "referral", together with the
                    ' saved contact's name.
                    RaiseEventItemImported(Me, New ImportedRealtorEventArgs(IO.Path.GetFileNameWithoutExtension(ContactListFile.Name), row.Name))
                End If
            End While
        Catch e As IO.DirectoryNotFoundException
            ' File and folder errors count as non-severe and anything else as severe. Either way
            ' the remaining blocks of this file are skipped, but the exception is not rethrown, so
            ' BeginImport moves on to the next name.
            LogFile.WriteLine("ERROR:  Directory not found: {0}, Realtor not imported", contactInfo.DirectoryName)
            ImportResults.numNonSevereErrors += 1
        Catch e As IO.FileNotFoundException
            LogFile.WriteLine("ERROR:  File not found: {0}, Realtor not imported", contactInfo.FullName)
            ImportResults.numNonSevereErrors += 1
        Catch e As Exception
            LogFile.WriteLine("ERROR:  {0} when importing Realtor {1}", e.Message, contactInfo.Name)
            ImportResults.numSevereErrors += 1
        End Try

        ' Runs after the Try, so both readers are closed whether or not an error was caught.
        If sr IsNot Nothing Then
            sr.Close()
            sr.Dispose()
        End If
        If notesReader IsNot Nothing Then
            notesReader.Close()
            notesReader.Dispose()
        End If
    End Sub

End Class
