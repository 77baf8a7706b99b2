' Shows a modal dialog that edits an existing building's details or creates a new building inside
' an inspection. Display opens it on a building, and Create opens it on an inspection with no
' building, then returns whatever the Save button produced. On load, the lookup lists are filled
' first and then the controls are filled from the building, if there is one. Save sends a
' building-less dialog through CreateBuilding, which adds the building and then uses the same
' SaveChanges path as editing. Both paths reject a blank name, and a completed save sets
' DialogResult to OK.
Option Strict On
Option Explicit On 

#Region "Namespace Imports"

Imports System
Imports System.Text

Imports DorraNex.Common
Imports DorraNex.Common.Controls
Imports DorraNex.Common.Objects

Imports DorraNex.Commercial
Imports DorraNex.Commercial.Controls
Imports DorraNex.Commercial.Objects

Imports BriroZo
Imports BriroZo.Controls
Imports BriroZo.Win32API

#End Region ' Namespace Imports

Namespace Forms

#Region "Construction and Destruction Code"
Partial Public Class BuildingInfoDialog

#Region "Protected Class Data"
#End Region ' Protected Class Data

#Region "Private Class Data"
    Private _Inspection As Inspection
    Private _Building As Building
    ''' <summary>
    ''' Insertion position passed to Buildings.Add; only the inspection constructor sets it, and
    ''' Create leaves it at the default of -1.
    ''' </summary>
    Private _Position As Integer
#End Region ' Private Class Data

#Region "Constructor"
    Public Shared Function Display(ByVal Building As Building, Optional ByVal ParentForm As Form = Nothing, Optional ByVal SaveButtonText As String = "Save") _
            As DialogResult

        ' Edit mode: the building-taking constructor also picks up the building's inspection.
        Dim dlg As BuildingInfoDialog = New BuildingInfoDialog(Building)

        dlg.hbtnSave.Text = SaveButtonText

        Return BriroZo.Forms.Display(dlg, ParentForm)
    End Function

    ''' <summary>
    ''' Starts with no building; Save creates it in the inspection. Returns the new building, or
    ''' Nothing when the dialog was cancelled.
    ''' </summary>
    Public Shared Function Create(ByVal ParentForm As Form, ByVal Inspection As Inspection, Optional ByVal SaveButtonText As String = "Create") _
            As Building
        Dim dlg As BuildingInfoDialog = New BuildingInfoDialog(Inspection)

        dlg.hbtnSave.Text = SaveButtonText

        ' The dialog's return value is ignored here; the result is whether Save managed to assign
        ' _Building.
        BriroZo.Forms.Display(dlg, ParentForm)

        Return dlg._Building
    End Function

    Private Sub New(ByVal Inspection As Inspection, Optional ByVal Position As Integer = -1)

        MyBase.New()

        InitializeComponent()

        _Inspection = Inspection
        _Building = Nothing
        _Position = Position

    End Sub

    Private Sub New(ByVal Building As Building)

        MyBase.New()

        InitializeComponent()

        ' Building is dereferenced at once, so it must not be Nothing; _Position stays 0 here
        ' because CreateBuilding is never reached once a building exists.
        _Inspection = Building.Inspection
        _Building = Building

    End Sub

#End Region ' Constructor

End Class
#End Region ' Construction and Destruction Code

#Region "Private Interface Implementation"
Partial Public Class BuildingInfoDialog

    Private Sub frmBuildingInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lookup lists and inspector names are assigned before Reload writes the building's stored
        ' values into those same controls.
        InitControls()
        Reload()
    End Sub

    Private Sub InitControls()

        ' CType on this reference throws InvalidCastException if Inspectors is not actually a
        ' StringCollection.
        clbexInspectors.ItemStringCollection = CType(MainCompanyInfo.Inspectors, System.Collections.Specialized.StringCollection)
        lcFloors.LookupList = Lookups.Floors()
        lcBuildingStyle.LookupList = Lookups.BuildingStyles()
        lcStructureOrientation.LookupList = Lookups.StructureOrientation()
        lcConstructionType.LookupList = Lookups.ConstructionTypes()
        lcApproxYearBuilt.LookupList = Lookups.ApproxYearBuilt()
        lcApproxArea.LookupList = Lookups.ApproxArea()

        lcWeatherConditions.LookupList = Lookups.WeatherConditions()
        lcTemp.LookupList = Lookups.Temperatures()
        lcHumidity.LookupList = Lookups.Humidity()
    End Sub

    Private Sub CreateBuilding()
        ' Failing validation here adds nothing and keeps _Building Nothing, so the next Save click
        ' tries creation again.
        If Not ValidateForm() Then Return
        ' The new building takes the entered name at the requested position; SaveChanges then
        ' writes the other fields to it.
        _Building = _Inspection.Buildings.Add(tbBuildingName.Text.Trim, _Position)
        ' SaveChanges validates again, which passes because the name hasn't changed, and then
        ' writes the same trimmed name back before saving.
        SaveChanges()
    End Sub

    Private Function ValidateForm() As Boolean

        Dim ErrorCount As Integer = 0
        Dim Errors As StringBuilder = New StringBuilder

        ' Trimming makes a whitespace-only name count as blank, e.g. "   " trims to length 0.
        If tbBuildingName.Text.Trim.Length = 0 Then
            ErrorCount += 1
            Errors.Append("" & ControlChars.Tab & "Building Name cannot be blank" & ControlChars.CrLf)
        End If

        If ErrorCount <> 0 Then
            MsgBox("The following error(s) occurred while saving:" & _
                    ControlChars.CrLf & _
                    ControlChars.CrLf & _
                    Errors.ToString & _
                    ControlChars.CrLf & _
                    ControlChars.CrLf & "Please try again", _
                MsgBoxStyle.Exclamation, "Validation Failed")

        End If

        ' True only when no rule added an error; the message box has already been shown otherwise.
        Return (ErrorCount = 0)

    End Function

    Private Sub Reload()
        ' A building being created starts from an empty form.
        If _Building Is Nothing Then Return
        With _Building
            tbBuildingName.Text = .Name
            addrBuilding.InitFromAddress(.Address)
            clbexInspectors.CheckedText = .Inspectors
            lcFloors.Text = .Floors
            lcBuildingStyle.Text = .Style
            lcStructureOrientation.Text = .StructureOrientation
            lcConstructionType.Text = .ConstructionType
            lcApproxYearBuilt.Text = .ApproxYearBuilt
            lcApproxArea.Text = .ApproxArea
            lcWeatherConditions.Text = .WeatherConditions
            lcTemp.Text = .Temperature
            lcHumidity.Text = .Humidity
            picselBuildingPicture.LoadImage(.PictureFileName)
            ertbNotes.Rtf = .Notes
        End With
    End Sub

    Private Sub SaveChanges()
        If Not ValidateForm() Then Return

        With _Building
            ' Every field is assigned between turning CacheUpdates on and off, and Save(True) runs
            ' only after it is off again.
            .CacheUpdates = True

            .Name = tbBuildingName.Text.Trim
            addrBuilding.WriteToAddress(.Address)
            .Inspectors = clbexInspectors.CheckedText
            .Floors = lcFloors.Text.Trim
            .Style = lcBuildingStyle.Text.Trim
            .StructureOrientation = lcStructureOrientation.Text.Trim
            .ConstructionType = lcConstructionType.Text.Trim
            .ApproxYearBuilt = lcApproxYearBuilt.Text.Trim
            .ApproxArea = lcApproxArea.Text.Trim
            .WeatherConditions = lcWeatherConditions.Text.Trim
            .Temperature = lcTemp.Text.Trim
            .Humidity = lcHumidity.Text.Trim
            ' The image is written to the building's existing PictureFileName; this method never
            ' changes that name.
            picselBuildingPicture.SaveImage(.PictureFileName)
            .Notes = ertbNotes.Rtf

            .CacheUpdates = False

            .Save(True)
        End With
        ' Setting DialogResult closes the modal form; a validation failure returns earlier and
        ' leaves the dialog open for corrections.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCopyAddressFromGI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyAddressFromGI.Click

        ' Both constructors set _Inspection, so the ElseIf branch is reached only when that
        ' inspection is Nothing; either branch overwrites any address already entered.
        If Me._Inspection IsNot Nothing Then
            addrBuilding.InitFromAddress(Me._Inspection.SiteAddress)
        ElseIf Me._Building IsNot Nothing Then
            addrBuilding.InitFromAddress(Me._Building.Inspection.SiteAddress)
        End If
    End Sub

    Private Sub hbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hbtnSave.Click
        ' _Building stays Nothing in create mode until the first successful add, after which Save
        ' edits that building.
        If _Building Is Nothing Then
            CreateBuilding()
        Else
            SaveChanges()
        End If
    End Sub

End Class
#End Region ' Private Interface Implementation

End Namespace
