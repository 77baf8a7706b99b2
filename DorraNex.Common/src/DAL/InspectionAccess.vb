' Keeps a decoded photo image cached on each inspection contact row, in step with the row's
' PhotoData bytes. Reading Photo decodes the bytes once and marks the row. The table's
' ColumnChanging handler then drops the cached image when PhotoData changes on a marked row, so
' the next read decodes again. Assigning Photo stores JPEG bytes and caches the image. After
' initialization, the table builds a VirtualColumnManager over a fixed set of contact columns.
Namespace DAL

    Partial Public Class InspectionAccess
        Inherits Global.System.Data.DataSet

        Partial Class InspectionContactsDataTable

            Private VirtualColumnManager As BriroZo.DAL.VirtualColumns.VirtualColumnManager

            Private Sub Me_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging

                Dim Contact As InspectionContactsRow = e.Row

                ' Only marked rows hold an image cached from PhotoData that could go out of date.
                If (e.Column Is PhotoDataColumn) AndAlso (Contact.NeedsPhotoReset) Then _
                Contact.SetPhotoNull()

            End Sub

            Public Overrides Sub EndInit()

                MyBase.EndInit()
                VirtualColumnManager = New BriroZo.DAL.VirtualColumns.VirtualColumnManager(Me, VirtualColumnsXMLColumn, JobTitleColumn, AddressStreetColumn, AddressCityColumn, AddressStateColumn, AddressZipColumn, PhoneBusinessColumn, PhoneHomeColumn, PhoneMobileColumn, PhoneFaxColumn, PhoneOtherColumn, Email1Column, Email2Column, NotesColumn)

            End Sub

        End Class

        Partial Class InspectionContactsRow

            Public ReadOnly Property Contact() As Objects.ContactInfo
                Get
                    ' In an instance property, a Static local is kept for each row. Each row
                    ' therefore creates its ContactInfo on first access and returns that same
                    ' object afterwards.
                    Static _contactInfoInstance As Objects.ContactInfo = New Objects.ContactInfo(Me)
                    Return _contactInfoInstance
                End Get
            End Property

            Private _Photo As System.Drawing.Image
            Private _NeedsPhotoReset As Boolean

            Friend ReadOnly Property NeedsPhotoReset() As Boolean
                Get
                    Return _NeedsPhotoReset
                End Get
            End Property

            Public Property Photo() As System.Drawing.Image
                Get
                    If (_Photo Is Nothing) AndAlso Not (Me.IsPhotoDataNull) Then

                        _Photo = BriroZo.Utils.GDI.CreateImageFromByteArray(Me.PhotoData)
                        _NeedsPhotoReset = True

                    End If

                    Return _Photo

                End Get
                Set(ByVal value As System.Drawing.Image)

                    If (value Is Nothing) Then
                        _Photo = Nothing
                        SetPhotoDataNull()
                    Else
                        ' Writing PhotoData raises ColumnChanging, which can clear the cache
                        ' through SetPhotoNull. _Photo is assigned only after that, so the new
                        ' image is kept.
                        PhotoData = BriroZo.Utils.GDI.CreateByteArrayFromImage(value, System.Drawing.Imaging.ImageFormat.Jpeg)
                        _Photo = value
                    End If

                    ' An assigned image is dropped when PhotoData later changes.
                    _NeedsPhotoReset = (value IsNot Nothing)

                End Set
            End Property

            ''' <summary>
            ''' Clearing the flag stops further resets until an image is cached again.
            ''' </summary>
            Friend Sub SetPhotoNull()
                _Photo = Nothing
                _NeedsPhotoReset = False
            End Sub

        End Class

    End Class

End Namespace
