' Helpers that show a form as a dialog or drop-down placed against a parent form or control, and
' that find a control's enclosing form, plus a nested manager that keeps each Windows user's form
' bounds and window states. WindowStateManager holds one shared dataset, filled from a file beside
' the executable when the class is first used. PositionForm reads a row keyed by user name and key
' (the form's Name by default) and applies the parts selected by PositionTypeEnum flags.
' SavePosition updates or adds that row and rewrites the whole file, and Load and Save map
' WindowStateSaveType onto these calls.
Option Compare Text

Imports BriroZo.Win32

Namespace Utils.UI
    Public Class Forms

        Private Sub New()

        End Sub

        ''' <summary>
        ''' Shows the form modally, centred on the screen, with no owner passed.
        ''' </summary>
        Public Shared Function Display(ByVal FormToShow As Form) As DialogResult
            Return Display(FormToShow, Nothing)
        End Function

        ''' <summary>
        ''' With a parent form, the dialog is owned by it and centred over it; with Nothing it is
        ''' centred on the screen.
        ''' </summary>
        Public Shared Function Display(ByVal FormToShow As Form, ByVal ParentForm As Form) As DialogResult

            With FormToShow
                If ParentForm IsNot Nothing Then
                    .StartPosition = FormStartPosition.CenterParent
                    Return .ShowDialog(ParentForm)
                End If
                .StartPosition = FormStartPosition.CenterScreen
                Return .ShowDialog()
            End With

        End Function

        Public Shared Function Display(ByVal FormToShow As Form, ByVal ParentControl As Control) As DialogResult
            Return Display(FormToShow, ParentControl, False)
        End Function

        ''' <summary>
        ''' Shows the form modally as a drop-down under the control, and the control owns the
        ''' dialog. With MatchWidth the form takes the control's outer width.
        ''' </summary>
        Public Shared Function Display(ByVal FormToShow As Form, ByVal ParentControl As Control, ByVal MatchWidth As Boolean) As DialogResult

            ' A missing control fails here, before any property of the form is changed.
            If ParentControl Is Nothing Then
                Throw New NullReferenceException("ParentControl cannot be null (Nothing in visual basic)")
            End If

            With FormToShow
                .StartPosition = FormStartPosition.Manual
                ' The top-left corner goes to the control's bottom-left client pixel in screen
                ' coordinates, so the form overlaps the control's last pixel row; for a client
                ' area 120 high, the point (0, 119) is converted.
                .Location = ParentControl.PointToScreen(New Point(0, ParentControl.ClientSize.Height - 1))
                If MatchWidth Then
                    FormToShow.Width = ParentControl.Width
                End If
                Return .ShowDialog(ParentControl)
            End With

        End Function

        ''' <summary>
        ''' Shows the form without blocking, under the control, at the form's current width.
        ''' </summary>
        Public Shared Sub DropFormDown(ByVal FormToShow As Form, ByVal ParentControl As Control)
            DropFormDown(FormToShow, ParentControl, FormToShow.Width)
        End Sub

        ''' <summary>
        ''' MatchParentWidth picks between the control's width and the form's own width.
        ''' </summary>
        Public Shared Sub DropFormDown(ByVal FormToShow As Form, ByVal ParentControl As Control, ByVal MatchParentWidth As Boolean)
            DropFormDown(FormToShow, ParentControl, IIf(MatchParentWidth, ParentControl.Width, FormToShow.Width))
        End Sub

        ''' <summary>
        ''' Shows the form without blocking and owned by the control; the call returns at once while
        ''' the form stays open.
        ''' </summary>
        Public Shared Sub DropFormDown(ByVal FormToShow As Form, ByVal ParentControl As Control, ByVal Width As Integer)

            If ParentControl Is Nothing Then
                Throw New NullReferenceException("ParentControl cannot be nothing")
            End If

            With FormToShow
                .StartPosition = FormStartPosition.Manual
                ' Left and Bottom are in the parent's client coordinates, so the parent converts
                ' them, and the control must sit inside a parent. A control at Left 10 and Bottom
                ' 40 gives the parent point (10, 39), one pixel up so the form overlaps the
                ' control as in Display.
                .Location = ParentControl.Parent.PointToScreen(New Point(ParentControl.Left, ParentControl.Bottom - 1))
                FormToShow.Width = Width
                .Show(ParentControl)
            End With

        End Sub

        ''' <summary>
        ''' Walks up the parent chain from C's parent and returns the first Form met. It returns
        ''' Nothing when C is Nothing or no ancestor is a Form. C itself is not tested, so passing a
        ''' form returns the form that contains it, if any.
        ''' </summary>
        Public Shared Function FindParentForm(ByVal C As Control) As Form

            If C Is Nothing Then
                Return Nothing
            End If

            Dim P As Control = C.Parent
            Do While P IsNot Nothing
                If TypeOf P Is Form Then
                    Return CType(P, Form)
                End If
                P = P.Parent
            Loop

            Return Nothing

        End Function

#Region " WindowStateManager "

        ''' <summary>
        ''' Every member is Shared and works on the one dataset, so all forms in the process share
        ''' the same rows and the same file.
        ''' </summary>
        Public Class WindowStateManager


            ''' <summary>
            ''' Rows are found by the pair of user name and window name, through the dataset's
            ''' FindByUserNameWindowName lookup.
            ''' </summary>
            Private Shared DAL As New DAL.WindowStateManagerDataSet

            Private Shared _DataFile As New System.IO.FileInfo(System.Windows.Forms.Application.ExecutablePath & ".WindowState")

            ''' <summary>
            ''' For App.exe the file is App.exe.WindowState. Setting another file (DorraNex.Commercial.Desktop keeps its states
            ''' in its settings folder) loads the states in it beside those already read.
            ''' </summary>
            Public Shared Property DataFile() As System.IO.FileInfo
                Get
                    Return _DataFile
                End Get
                Set(ByVal Value As System.IO.FileInfo)
                    ' Changing the file reloads at once. Later saves write everything held,
                    ' including rows read from the earlier file, to the new file.
                    _DataFile = Value
                    Reload()
                End Set
            End Property

            Shared Sub New()

                ' Runs once, before the first use of any shared member, so saved positions are in
                ' memory before a form asks for them.
                Reload()

            End Sub

            Private Sub New()

            End Sub

            Private Shared ReadOnly Property UserName() As String
                Get
                    Return System.Security.Principal.WindowsIdentity.GetCurrent.Name
                End Get
            End Property

            Public Shared Sub Reload()

                With DataFile
                    ' Refresh is needed because FileInfo caches Exists; without it, a file created
                    ' after the FileInfo was built would be seen as missing. A missing file leaves
                    ' the dataset as it is.
                    .Refresh()
                    If .Exists Then
                        DAL.ReadXml(DataFile.FullName)
                    End If
                End With

            End Sub

            Public Shared Sub Clear()

                ' Empties memory and deletes the file, so PositionForm returns False for every
                ' form until one is saved again.
                DAL.SavedWindowStates.Clear()
                DataFile.Delete()

            End Sub

            ''' <returns>Returns false if there is no saved window state (ie prior to first call to SavePosition)</returns>
            Public Shared Function PositionForm(ByVal FormToPosition As Form) As Boolean
                ' Restores location, size and window state under the form's Name, and un-minimizes
                ' the form.
                Return PositionForm(FormToPosition, BriroZo.Enums.PositionTypeEnum.All, True)
            End Function

            ''' <returns>Returns false if there is no saved window state (ie prior to first call to SavePosition)</returns>
            Public Shared Function PositionForm(ByVal FormToPosition As Form, ByVal PositionType As BriroZo.Enums.PositionTypeEnum, Optional ByVal RestoreIfMinimized As Boolean = True) As Boolean
                Return PositionForm(FormToPosition, FormToPosition.Name, PositionType, RestoreIfMinimized)
            End Function

            ''' <returns>Returns false if there is no saved window state (ie prior to first call to SavePosition)</returns>
            Public Shared Function PositionForm(ByVal FormToPosition As Form, ByVal KeyName As String, ByVal PositionType As BriroZo.Enums.PositionTypeEnum, Optional ByVal RestoreIfMinimized As Boolean = True) As Boolean

                Dim row As DAL.WindowStateManagerDataSet.SavedWindowStatesRow

                row = DAL.SavedWindowStates.FindByUserNameWindowName(UserName, KeyName)

                If row Is Nothing Then
                    Return False
                End If

                With FormToPosition

                    ' Each flag is tested on its own. Center, which equals Size, sets only the
                    ' size, so the form keeps its start position.
                    If (PositionType And BriroZo.Enums.PositionTypeEnum.Location) <> 0 Then
                        ' Manual is needed, or the form's start position setting would override
                        ' the restored location when the form is first shown.
                        .StartPosition = FormStartPosition.Manual
                        .Location = New Point(row.X, row.Y)
                    End If

                    If (PositionType And BriroZo.Enums.PositionTypeEnum.Size) <> 0 Then
                        .Size = New Size(row.Width, row.Height)
                    End If

                    If (PositionType And BriroZo.Enums.PositionTypeEnum.WindowState) <> 0 Then
                        .WindowState = row.WindowState
                    End If

                    ' Runs whether or not WindowState was restored, so a form that is already
                    ' minimized is also shown normal when RestoreIfMinimized is True.
                    If .WindowState = FormWindowState.Minimized AndAlso RestoreIfMinimized Then
                        .WindowState = FormWindowState.Normal
                    End If

                End With

                Return True

            End Function

            Public Shared Sub SavePosition(ByVal FormToSave As Form)
                ' Keyed by the form's Name, so forms that share a Name share one saved entry.
                SavePosition(FormToSave, FormToSave.Name)
            End Sub

            Public Shared Sub SavePosition(ByVal FormToSave As Form, ByVal KeyName As String)

                Dim row As DAL.WindowStateManagerDataSet.SavedWindowStatesRow
                Dim pos As Structures.RECT

                row = DAL.SavedWindowStates.FindByUserNameWindowName(UserName, KeyName)
                ' A first save for this user and key creates a detached row, which is added below
                ' once it is filled.
                If row Is Nothing Then
                    row = DAL.SavedWindowStates.NewSavedWindowStatesRow
                End If

                With FormToSave

                    row.UserName = UserName
                    row.WindowName = KeyName
                    row.WindowState = .WindowState
                    ' The placement's normal rectangle is the bounds the window has when restored.
                    ' A maximized or minimized form therefore saves the bounds it would return to.
                    pos = user32.Managed.GetWindowPlacement(FormToSave).NormalPosition
                    With row
                        .X = pos.Left
                        .Y = pos.Top
                        ' RECT holds edges, not sizes: Left 100 and Right 900 give a Width of 800.
                        .Width = pos.Right - pos.Left
                        .Height = pos.Bottom - pos.Top
                    End With

                    If row.RowState = DataRowState.Detached Then
                        DAL.SavedWindowStates.Rows.Add(row)
                    End If

                    ' Each save writes the whole dataset, with every user's rows, to the file.
                    DAL.WriteXml(DataFile.FullName)

                End With

            End Sub

            ' Load, Save, WindowStateSaveType and CenterFormOnMainScreen: the entry points of BriroZo.WindowStateManager's C#
            ' WindowStateManager (out of the build), for its callers in DorraNex.Common.Controls and DorraNex.Commercial.Desktop.

            Public Enum WindowStateSaveType
                ''' <summary>
                ''' Load reads only the Size and Location bits. Recursive adds bit 4, which Load
                ''' ignores, so there it acts like SizeAndLocation.
                ''' </summary>
                Size = 1
                Location = 2
                SizeAndLocation = 3
                SizeAndPosition = SizeAndLocation
                PositionAndSize = SizeAndLocation
                SizeAndLocationOnly = SizeAndLocation
                Recursive = SizeAndLocation Or 4
            End Enum

            Public Shared Function Load(ByVal FormToPosition As Form) As Boolean
                Return Load(FormToPosition, WindowStateSaveType.SizeAndLocation, True)
            End Function

            Public Shared Function Load(ByVal FormToPosition As Form, ByVal SaveType As WindowStateSaveType, ByVal RestoreIfMinimized As Boolean) As Boolean
                ' Window state is always restored, and each SaveType bit adds one part.
                ' SizeAndLocation (3) gives WindowState, Location and Size, which equals All; Size
                ' (1) gives WindowState and Size.
                Dim PositionType As BriroZo.Enums.PositionTypeEnum = BriroZo.Enums.PositionTypeEnum.WindowState
                If (SaveType And WindowStateSaveType.Location) <> 0 Then PositionType = PositionType Or BriroZo.Enums.PositionTypeEnum.Location
                If (SaveType And WindowStateSaveType.Size) <> 0 Then PositionType = PositionType Or BriroZo.Enums.PositionTypeEnum.Size
                ' Mono scales a form by its AutoScaleBaseSize as it loads, the restored size too, so it
                ' grew at each opening: a form not yet loaded takes its saved place again once loaded.
                If Not FormToPosition.IsHandleCreated Then AddHandler FormToPosition.Load, Sub(s, e) PositionForm(FormToPosition, PositionType, RestoreIfMinimized)
                ' Positions the form now as well, so a form already shown is placed at once; the
                ' result tells whether an entry saved under the form's Name exists.
                Return PositionForm(FormToPosition, PositionType, RestoreIfMinimized)
            End Function

            Public Shared Sub Save(ByVal FormToSave As Form)
                ' Uses the same key as Load, the form's Name.
                SavePosition(FormToSave)
            End Sub

            ''' <summary>
            ''' Centres the form on the main screen's working area at the given size, capped at that
            ''' area. The state is set last, so a maximized window keeps the centred bounds to restore to.
            ''' </summary>
            Public Shared Sub CenterFormOnMainScreen(ByVal F As Form, ByVal Width As Integer, ByVal Height As Integer, ByVal WindowState As FormWindowState)
                Dim BoundsOfDisplay As Rectangle = SystemInformation.WorkingArea
                F.Size = New Size(System.Math.Min(BoundsOfDisplay.Width, Width), System.Math.Min(BoundsOfDisplay.Height, Height))
                F.StartPosition = FormStartPosition.Manual
                ' With a working area of 1920 by 1040 at (0, 0) and a requested 800 by 600, Left
                ' is (1920 - 800) \ 2 = 560 and Top is (1040 - 600) \ 2 = 220. The area's Left and
                ' Top shift the result when the area does not start at the screen's corner.
                F.Location = New Point((BoundsOfDisplay.Width - F.Width) \ 2 + BoundsOfDisplay.Left, (BoundsOfDisplay.Height - F.Height) \ 2 + BoundsOfDisplay.Top)
                F.WindowState = WindowState
            End Sub


        End Class

#End Region

    End Class
End Namespace
