' Declares the designer-side part of an inspection-history panel built on MDIPanel, and holds the
' private state the panel's logic keeps. The controls form a toolbar and menu for new, edit,
' delete, find, show all, clear, and backup or restore. They also include filter inputs, a grid
' with one column per history field, a totals group, and a detail group for a single inspection.
' The grid's data path runs through a BindingSource, a typed dataset and a table adapter declared
' here. Because every control is declared Friend WithEvents, any Handles clause in the class can
' attach to its events. The fields after the controls keep the last dialog answer and the filter
' values between calls.
Imports DorraNex.Common.History.DAL
Imports BriroZo.DAL.VirtualColumns
Imports DorraNex.Common
Imports BriroZo.Common

Namespace MDIPanels
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InspectionHistoryBase
    Inherits DorraNex.Common.MDIPanels.MDIPanel

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call, so managed components are
        ' released only then and not when the finalizer runs. The components field is only
        ' declared in this code, so it can still be Nothing and must be checked first.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container disposes every component that was added to it. This releases
            ' non-control components that are not children of the form.
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so MDIPanel and the underlying Form still release
        ' their own resources on both paths.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Its columns are the DataGridView columns declared at the end of the control list, from
    ''' Status through Inspectors.
    ''' </summary>
    Friend WithEvents dgvInspectionHistory As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxBase As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Holds the New, Edit, Find By, Clear, Delete and Show All buttons along with the numbered
    ''' separators between them.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnNewHistory As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnEditHistory As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnFindBy As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Groups the search inputs: the four find-by combo boxes, the client, contact and inspector
    ''' text boxes, and the start and end date pickers.
    ''' </summary>
    Friend WithEvents grpFilters As System.Windows.Forms.GroupBox
    Friend WithEvents lblFindByInspectionName As System.Windows.Forms.Label
    Friend WithEvents lblFindByCity As System.Windows.Forms.Label
    Friend WithEvents lblFindByState As System.Windows.Forms.Label
    Friend WithEvents lblFindByZip As System.Windows.Forms.Label
    Friend WithEvents lblClientName As System.Windows.Forms.Label
    Friend WithEvents tbClientName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' With dtpStartDate, this picker gives the range entry for the search. The matching private
    ''' fields are DateTime values, not nullable ones.
    ''' </summary>
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents tbContact As System.Windows.Forms.TextBox
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblFeesPaid As System.Windows.Forms.Label
    ''' <summary>
    ''' Contains the aggregate text boxes. Fees, taxes and their sum each appear as total, paid and
    ''' outstanding, plus a total travel distance.
    ''' </summary>
    Friend WithEvents grpTotals As System.Windows.Forms.GroupBox
    Friend WithEvents lblFeesOutstanding As System.Windows.Forms.Label
    Friend WithEvents lblTotalTravelDistance As System.Windows.Forms.Label
    Friend WithEvents tbTotalDistance As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Together with the groups and list boxes after it, shows the details of one inspection rather
    ''' than the totals over the list: name, street address, client, contacts, inspectors, fee, tax,
    ''' distance and the fees-paid check.
    ''' </summary>
    Friend WithEvents grpFilterInspection As System.Windows.Forms.GroupBox
    Friend WithEvents grpContacts As System.Windows.Forms.GroupBox
    Friend WithEvents tbInspector As System.Windows.Forms.TextBox
    Friend WithEvents lblInspector As System.Windows.Forms.Label
    ''' <summary>
    ''' A custom banner control from DorraNex.Common.Controls. It is kept with its events so the
    ''' panel can react to it like any other control.
    ''' </summary>
    Friend WithEvents MainLinkBanner As DorraNex.Common.Controls.CloseButtonBanner
    ''' <summary>
    ''' Carries the File menu with Close and the Tools menu with the backup and restore history
    ''' items.
    ''' </summary>
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnDeleteHistory As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnShowAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTotalFees As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTaxesPaid As System.Windows.Forms.Label
    Friend WithEvents lblTaxesOutstanding As System.Windows.Forms.Label
    Friend WithEvents lblTotalTaxes As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbInspectionZip As System.Windows.Forms.TextBox
    Friend WithEvents tbInspectionState As System.Windows.Forms.TextBox
    Friend WithEvents tbInspectionCity As System.Windows.Forms.TextBox
    Friend WithEvents tbInspectionStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblInspectionZip As System.Windows.Forms.Label
    Friend WithEvents lblInspectionState As System.Windows.Forms.Label
    Friend WithEvents lblInspectionCity As System.Windows.Forms.Label
    Friend WithEvents lblInspectionStreet As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblInspectionTotalFeesAndTaxes As System.Windows.Forms.Label
    Friend WithEvents lblInspectionTaxes As System.Windows.Forms.Label
    Friend WithEvents lblInspectionFee As System.Windows.Forms.Label
    Friend WithEvents tbInspectionTotalFeesAndTax As System.Windows.Forms.TextBox
    Friend WithEvents tbInspectionTax As System.Windows.Forms.TextBox
    Friend WithEvents tbInspectionFees As System.Windows.Forms.TextBox
    Friend WithEvents lblInspectionDistanceTraveled As System.Windows.Forms.Label
    Friend WithEvents tbInspectionDistance As System.Windows.Forms.TextBox
    Friend WithEvents grpInspectionContacts As System.Windows.Forms.GroupBox
    Friend WithEvents lblInspectionContacts As System.Windows.Forms.Label
    Friend WithEvents lblInspectionInspectors As System.Windows.Forms.Label
    Friend WithEvents lblInspectionClient As System.Windows.Forms.Label
    Friend WithEvents tbInspectionClient As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ListBox controls can show several entries at once, so one inspection's contacts appear here
    ''' as a list rather than in a single text box.
    ''' </summary>
    Friend WithEvents lbInspectionContacts As System.Windows.Forms.ListBox
    Friend WithEvents lbInspectionInspectors As System.Windows.Forms.ListBox
    Friend WithEvents tbInspectionName As System.Windows.Forms.TextBox
    Friend WithEvents lblInspectionName As System.Windows.Forms.Label
    Friend WithEvents tbTotalFeesOutstanding As System.Windows.Forms.TextBox
    Friend WithEvents tbTotalPaid As System.Windows.Forms.TextBox
    Friend WithEvents tbTotalTaxesPaid As System.Windows.Forms.TextBox
    Friend WithEvents tbTotalFeesPaid As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalOutstanding As System.Windows.Forms.Label
    Friend WithEvents lblTotalPaid As System.Windows.Forms.Label
    Friend WithEvents tbTotalFeesAndTaxes As System.Windows.Forms.TextBox
    Friend WithEvents tbTotalTaxes As System.Windows.Forms.TextBox
    Friend WithEvents tbTotalFees As System.Windows.Forms.TextBox
    Friend WithEvents tbTotalOutstanding As System.Windows.Forms.TextBox
    Friend WithEvents tbTotalTaxesOutstanding As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Combo boxes rather than text boxes, so a find-by value can be typed or picked from the
    ''' control's items. The same applies to the name, city and zip boxes that follow.
    ''' </summary>
    Friend WithEvents cbFindByInspectionState As System.Windows.Forms.ComboBox
    Friend WithEvents cbFindByInspectionZip As System.Windows.Forms.ComboBox
    Friend WithEvents cbFindByInspectionName As System.Windows.Forms.ComboBox
    Friend WithEvents cbFindByInspectionCity As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' This is a CheckBox even though its cb prefix matches the find-by ComboBox fields. Code using
    ''' it must go through Checked, not Text or SelectedItem.
    ''' </summary>
    Friend WithEvents cbInspectionFeesPaid As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupInspectionHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRestoreInspectionHistory As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A BindingSource sits between a data source and bound controls. Position, current row,
    ''' sorting and filtering of what those controls show go through it rather than through the data
    ''' source directly.
    ''' </summary>
    Friend WithEvents InspectionHistoryBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Typed dataset type from the imported DAL namespace. The table adapter below is the component
    ''' that reads the history table from storage into it.
    ''' </summary>
    Friend WithEvents InspectionHistoryAccess As InspectionHistoryAccess
    ''' <summary>
    ''' Standard generated table adapter for the typed dataset. Its Fill style methods load rows
    ''' into the dataset's table, and its Update style methods write changed rows back.
    ''' </summary>
    Friend WithEvents InspectionHistoryTableAdapter As DorraNex.Common.History.InspectionHistoryAccessTableAdapters.InspectionHistoryTableAdapter
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateOfInspection As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box column, so its cells carry a Boolean rather than text. Anything comparing grid
    ''' cells must treat this column apart from the text columns around it.
    ''' </summary>
    Friend WithEvents FeesPaid As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents InspectionName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddressStreet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddressCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddressState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddressZip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClientName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PreTaxAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UntaxedAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Holds the paid date as its own column, separate from the Boolean FeesPaid column, so each
    ''' row carries both values.
    ''' </summary>
    Friend WithEvents DatePaid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Distance As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ID and InspectionID are separate columns, so each grid row carries two distinct identifiers.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InspectionID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Contacts As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notes As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The last column of dgvInspectionHistory, sitting alongside Contacts and Notes.
    ''' </summary>
    Friend WithEvents Inspectors As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Declarations"

    ''' <summary>
    ''' Holds the result of the message box displayed 
    ''' to the user.
    ''' </summary>
    Private _res As System.Windows.Forms.DialogResult


    '-- FILTER FIELDS. Fields holding the filter data entered by the user 

    ''' <summary>
    ''' Holds the filter inspection name entered by the  
    ''' user. Used as a search criteria.
    ''' </summary>
    Private _FindByName As String

    ''' <summary>
    ''' Holds the filter city entered by the  
    ''' user. Used as a search criteria.
    ''' </summary>
    Private _FindByCity As String

    ''' <summary>
    ''' Holds the filter state entered by the  
    ''' user. Used as a search criteria.
    ''' </summary>
    Private _FindByState As String

    ''' <summary>
    ''' Holds the filter zip entered by the  
    ''' user. Used as a search criteria.
    ''' </summary>
    Private _FindByZip As String

    ''' <summary>
    ''' Holds the filter client name entered by the  
    ''' user. Used as a search criteria.
    ''' </summary>
    Private _FindByClientName As String

    ''' <summary>
    ''' Holds the filter contact name entered by the  
    ''' user. Used as a search criteria.
    ''' </summary>
    Private _FindByContact As String


    ''' <summary>
    ''' Holds the filter inspector name entered by the  
    ''' user. Used as a search criteria.
    ''' </summary>
    Private _FindByInspector As String


    ''' <summary>
    ''' Holds the filter dates entered by the  
    ''' user. Used as a search criteria.
    ''' </summary>
    Private _startDate As DateTime
    ''' <summary>
    ''' DateTime is a value type, so _startDate and _endDate hold DateTime.MinValue until they are
    ''' assigned and can never be Nothing. The String filter fields above, by contrast, start as
    ''' Nothing. Code reading either kind of filter must test for the right empty state.
    ''' </summary>
    Private _endDate As DateTime


#End Region


End Class
End Namespace
