-- IVR5: the DorraNex Residential database (SQL Server T-SQL).
-- Tables follow the typed DataSets of 037 (InspectionAccess, LibraryAccess), 035 (Common DAL), 012 (InvoiceAccess),
-- 014 (InspectionHistoryAccess), 036 (PrintFormattingAccess) and the transport sets of 007/040. Columns that a
-- VirtualColumnManager keeps (Notes, addresses, dates, amounts, ...) are stored inside VirtualColumnsXML, not as columns.
-- Stored procedures: backup (spBackup_*), restore (sp<Table>_UpdateFromTransport / _InsertFromTransport),
-- move and copy of library and inspection items, library creation from a source library, and a report source.
-- A new database is at the current version (DatabaseVersion), so the start-up check runs no migration.
SET NOCOUNT ON;
GO

CREATE TABLE [DatabaseVersion] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Display] nvarchar(32) NOT NULL,
    [VersionDate] datetime NOT NULL
)
GO
CREATE TABLE [XMLObjects] (
    [Key] nvarchar(256) NOT NULL PRIMARY KEY,
    [XML] nvarchar(max) NULL
)
GO
CREATE TABLE [Libraries] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] nvarchar(64) NOT NULL UNIQUE,
    [Sort] int NOT NULL DEFAULT 0,
    [PrintOptionsXML] nvarchar(max) NULL,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [LibrarySections] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [Name] nvarchar(64) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [Libraries] ([ID]) ON DELETE CASCADE,
    UNIQUE ([Parent_ID], [Name])
)
GO
CREATE TABLE [LibraryCategories] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [Name] nvarchar(64) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [LibrarySections] ([ID]) ON DELETE CASCADE,
    UNIQUE ([Parent_ID], [Name])
)
GO
CREATE TABLE [LibraryComponents] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [Name] nvarchar(64) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [LibraryCategories] ([ID]) ON DELETE CASCADE,
    UNIQUE ([Parent_ID], [Name])
)
GO
CREATE TABLE [LibraryNarratives] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [NarrativeType] nvarchar(64) NOT NULL,
    [Summary] nvarchar(256) NOT NULL,
    [FullText] nvarchar(max) NOT NULL,
    [Selected] bit NOT NULL DEFAULT 0,
    [Sort] int NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [LibraryComponents] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [LibraryNarrativePictures] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [Caption] nvarchar(64) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [OriginalImageData] varbinary(max) NOT NULL,
    [AnnotationData] varbinary(max) NULL,
    [CompositeImageData] varbinary(max) NULL,
    [CompositeThumbnailData] varbinary(max) NOT NULL,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [LibraryNarratives] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [LibraryDocuments] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [DocumentType_ID] int NOT NULL,
    [ContentType_ID] int NOT NULL DEFAULT 0,
    [Name] nvarchar(128) NOT NULL,
    [Content] nvarchar(max) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [Libraries] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [LibraryGeneralComments] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [Selected] bit NOT NULL DEFAULT 0,
    [Summary] nvarchar(256) NOT NULL,
    [FullText] nvarchar(max) NOT NULL,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [Libraries] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [Invoices] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContactPhotoData] varbinary(max) NULL,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [InvoiceLineItems] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Invoice_ID] int NOT NULL,
    [Quantity] int NOT NULL DEFAULT 1,
    [Description] nvarchar(128) NOT NULL,
    [Cost] money NOT NULL DEFAULT 0,
    [IsTaxable] bit NOT NULL DEFAULT 0,
    [IsSelected] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Invoice_ID]) REFERENCES [Invoices] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [MasterInvoiceLineItems] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Description] nvarchar(128) NOT NULL,
    [Cost] money NOT NULL DEFAULT 0,
    [IsTaxable] bit NOT NULL DEFAULT 0,
    [IsSelected] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [Inspections] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] nvarchar(128) NOT NULL UNIQUE,
    [Library_ID] int NULL,
    [Invoice_ID] int NULL,
    [Sort] int NULL DEFAULT 0,
    [CoverImageData] varbinary(max) NULL,
    [CoverImageThumbnailData] varbinary(max) NULL,
    [PrintOptionsXML] nvarchar(max) NULL,
    [ChildSectionsLoaded] bit NOT NULL DEFAULT 0,
    [ChildDocumentsLoaded] bit NOT NULL DEFAULT 0,
    [ChildGeneralCommentsLoaded] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [InspectionSections] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [LibraryItem_ID] int NULL,
    [Name] nvarchar(64) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [ItemState] int NOT NULL DEFAULT 0,
    [SyncLibrary] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [Inspections] ([ID]) ON DELETE CASCADE,
    UNIQUE ([Parent_ID], [Name])
)
GO
CREATE TABLE [InspectionCategories] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [LibraryItem_ID] int NULL,
    [Name] nvarchar(64) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [ItemState] int NOT NULL DEFAULT 0,
    [SyncLibrary] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [InspectionSections] ([ID]) ON DELETE CASCADE,
    UNIQUE ([Parent_ID], [Name])
)
GO
CREATE TABLE [InspectionComponents] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [LibraryItem_ID] int NULL,
    [Name] nvarchar(64) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [ItemState] int NOT NULL DEFAULT 0,
    [SyncLibrary] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [InspectionCategories] ([ID]) ON DELETE CASCADE,
    UNIQUE ([Parent_ID], [Name])
)
GO
CREATE TABLE [InspectionNarratives] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [LibraryItem_ID] int NULL,
    [Summary] nvarchar(256) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [FullText] nvarchar(max) NOT NULL,
    [NarrativeType] nvarchar(64) NOT NULL,
    [Selected] bit NOT NULL DEFAULT 0,
    [SyncLibrary] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [InspectionComponents] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [InspectionNarrativePictures] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [LibraryItem_ID] int NULL,
    [Caption] nvarchar(64) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [OriginalImageData] varbinary(max) NOT NULL,
    [AnnotationData] varbinary(max) NULL,
    [CompositeImageData] varbinary(max) NULL,
    [CompositeThumbnailData] varbinary(max) NOT NULL,
    [SyncLibrary] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [InspectionNarratives] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [InspectionDocuments] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [DocumentType_ID] int NOT NULL,
    [ContentType_ID] int NOT NULL DEFAULT 0,
    [LibraryItem_ID] int NULL,
    [Name] nvarchar(128) NOT NULL,
    [Content] nvarchar(max) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [SyncLibrary] bit NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [Inspections] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [InspectionContacts] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Inspection_ID] int NOT NULL,
    [ContactType] nvarchar(64) NOT NULL,
    [Name] nvarchar(128) NULL,
    [Company] nvarchar(128) NULL,
    [PhotoData] varbinary(max) NULL,
    [IsClientRepresentative] bit NOT NULL DEFAULT 0,
    [Sort] int NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Inspection_ID]) REFERENCES [Inspections] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [InspectionGeneralComments] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Parent_ID] int NOT NULL,
    [LibraryItem_ID] int NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [Selected] bit NOT NULL DEFAULT 0,
    [Summary] nvarchar(256) NOT NULL,
    [FullText] nvarchar(max) NOT NULL,
    [SyncLibrary] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [Inspections] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [InspectionHistory] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Inspection_ID] int NULL,
    [Name] nvarchar(128) NOT NULL,
    [ClientName] nvarchar(128) NULL,
    [Contacts] nvarchar(max) NULL,
    [Status] nvarchar(32) NULL,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [Contacts] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] nvarchar(128) NOT NULL,
    [Company] nvarchar(128) NULL,
    [PhotoData] varbinary(max) NULL,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [ContactTypes] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [TypeName] nvarchar(64) NOT NULL UNIQUE,
    [IsSystemType] bit NOT NULL DEFAULT 0,
    [Sort] int NULL,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [ContactSubtypes] (
    [Parent_ID] int NOT NULL,
    [Child_ID] int NOT NULL,
    [IsSystemType] bit NOT NULL DEFAULT 0,
    [TypeName] nvarchar(64) NULL,
    [Sort] int NULL,
    [VirtualColumnsXML] xml NULL,
    FOREIGN KEY ([Parent_ID]) REFERENCES [ContactTypes] ([ID]) ON DELETE CASCADE,
    PRIMARY KEY ([Parent_ID], [Child_ID])
)
GO
CREATE TABLE [ContactsToContactTypes] (
    [Contact_ID] int NOT NULL,
    [ContactType_ID] int NOT NULL,
    FOREIGN KEY ([Contact_ID]) REFERENCES [Contacts] ([ID]) ON DELETE CASCADE,
    PRIMARY KEY ([Contact_ID], [ContactType_ID]),
    FOREIGN KEY ([ContactType_ID]) REFERENCES [ContactTypes] ([ID]) ON DELETE CASCADE
)
GO
CREATE TABLE [Inspectors] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] nvarchar(128) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [CompanyInfo] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ContactName] nvarchar(64) NOT NULL,
    [CompanyName] nvarchar(64) NOT NULL,
    [LogoData] varbinary(max) NULL,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [Affiliations] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Caption] nvarchar(64) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [ImageData] varbinary(max) NOT NULL,
    [ThumbnailData] varbinary(max) NOT NULL,
    [Selected] bit NOT NULL DEFAULT 0,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [NarrativeTypes] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] nvarchar(64) NOT NULL UNIQUE,
    [ColorString] nvarchar(32) NOT NULL,
    [Sort] int NOT NULL DEFAULT 0,
    [IncludeInSummary] bit NOT NULL DEFAULT 1,
    [OverrideNarrativeColor] bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE [LookupTypes] (
    [Key] nvarchar(16) NOT NULL PRIMARY KEY,
    [Name] nvarchar(32) NOT NULL
)
GO
CREATE TABLE [LookupValues] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [LookupType_Key] nvarchar(16) NOT NULL,
    [Value] nvarchar(64) NOT NULL,
    [Sort] int NULL,
    FOREIGN KEY ([LookupType_Key]) REFERENCES [LookupTypes] ([Key]) ON DELETE CASCADE
)
GO
CREATE TABLE [ApplicationSettings] (
    [Name] nvarchar(64) NOT NULL,
    [Value] nvarchar(max) NOT NULL,
    [Scope] int NOT NULL DEFAULT 0,
    PRIMARY KEY ([Name], [Scope])
)
GO
CREATE TABLE [ApplicationText] (
    [Name] nvarchar(32) NOT NULL PRIMARY KEY,
    [Content] nvarchar(max) NOT NULL,
    [VirtualColumnsXML] xml NULL
)
GO
CREATE TABLE [PrintFormatPresets] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Name] nvarchar(64) NOT NULL UNIQUE
)
GO
CREATE TABLE [PrintFormatGroups] (
    [Name] nvarchar(64) NOT NULL PRIMARY KEY,
    [DisplayName] nvarchar(128) NOT NULL,
    [Notes] nvarchar(max) NULL,
    [Sort] int NULL
)
GO
CREATE TABLE [PrintFormatObjects] (
    [Preset_ID] int NOT NULL,
    [GroupName] nvarchar(64) NOT NULL,
    [Name] nvarchar(64) NOT NULL,
    [DisplayName] nvarchar(128) NOT NULL,
    [FormatMask] smallint NOT NULL DEFAULT 0,
    [Visible] bit NULL,
    [Text] nvarchar(max) NULL,
    [FontName] nvarchar(128) NULL,
    [FontSize] float NULL,
    [FontStyle] int NULL,
    [ForeColorString] nvarchar(32) NULL,
    [BackColorString] nvarchar(32) NULL,
    [PaddingAfter] float NULL,
    [PaddingBefore] float NULL,
    [Alignment] int NULL,
    [Notes] nvarchar(256) NULL,
    FOREIGN KEY ([Preset_ID]) REFERENCES [PrintFormatPresets] ([ID]) ON DELETE CASCADE,
    PRIMARY KEY ([Preset_ID], [GroupName], [Name])
)
GO

-- The current version: 037 DAL.CheckDatabaseVersion needs 5.0.2 or later; 031 GetVersion reads the newest row.
INSERT INTO [DatabaseVersion] ([Display], [VersionDate]) VALUES ('5.0.2.0', '2011-01-01')
INSERT INTO [CompanyInfo] ([ContactName], [CompanyName]) VALUES ('', '')
INSERT INTO [NarrativeTypes] ([Name], [ColorString], [Sort], [IncludeInSummary], [OverrideNarrativeColor]) VALUES ('Minor', '0000FF', 1, 1, 0)
INSERT INTO [NarrativeTypes] ([Name], [ColorString], [Sort], [IncludeInSummary], [OverrideNarrativeColor]) VALUES ('Marginal', 'FF8C00', 2, 1, 0)
INSERT INTO [NarrativeTypes] ([Name], [ColorString], [Sort], [IncludeInSummary], [OverrideNarrativeColor]) VALUES ('Defective', 'FF0000', 3, 1, 0)
INSERT INTO [NarrativeTypes] ([Name], [ColorString], [Sort], [IncludeInSummary], [OverrideNarrativeColor]) VALUES ('Safety', '8B0000', 4, 1, 0)
INSERT INTO [NarrativeTypes] ([Name], [ColorString], [Sort], [IncludeInSummary], [OverrideNarrativeColor]) VALUES ('Informational', 'FF000000', 5, 0, 0)
INSERT INTO [ContactTypes] ([TypeName], [IsSystemType], [Sort]) VALUES ('Client', 1, 1)
INSERT INTO [ContactTypes] ([TypeName], [IsSystemType], [Sort]) VALUES ('Agent', 0, 2)
INSERT INTO [ContactTypes] ([TypeName], [IsSystemType], [Sort]) VALUES ('Attorney', 0, 3)
INSERT INTO [ContactTypes] ([TypeName], [IsSystemType], [Sort]) VALUES ('Lender', 0, 4)
INSERT INTO [ContactTypes] ([TypeName], [IsSystemType], [Sort]) VALUES ('Insurance Agent', 0, 5)
INSERT INTO [ContactTypes] ([TypeName], [IsSystemType], [Sort]) VALUES ('Contractor', 0, 6)
INSERT INTO [ContactTypes] ([TypeName], [IsSystemType], [Sort]) VALUES ('Other', 0, 7)
-- Each inspection contact's type names a subtype; its Parent_ID is the directory's contact type (InspectionContactManager).
INSERT INTO [ContactSubtypes] ([Parent_ID], [Child_ID], [IsSystemType], [TypeName], [Sort]) SELECT [ID], 1, [IsSystemType], [TypeName], [Sort] FROM [ContactTypes]
INSERT INTO [ContactSubtypes] ([Parent_ID], [Child_ID], [IsSystemType], [TypeName], [Sort]) SELECT [ID], 2, 0, 'Buyer''s Agent', [Sort] FROM [ContactTypes] WHERE [TypeName] = 'Agent'
INSERT INTO [ContactSubtypes] ([Parent_ID], [Child_ID], [IsSystemType], [TypeName], [Sort]) SELECT [ID], 3, 0, 'Seller''s Agent', [Sort] FROM [ContactTypes] WHERE [TypeName] = 'Agent'
-- The lookup lists the editors name (LookupCombo.LookupCollectionKey, LookupCollection); a missing type stops its editor.
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('PersonsPresent', 'Persons Present')
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('PersonsPresent', 'Client', 1)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('PersonsPresent', 'Buyer', 2)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('PersonsPresent', 'Seller', 3)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('PersonsPresent', 'Buyer''s Agent', 4)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('PersonsPresent', 'Seller''s Agent', 5)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('PersonsPresent', 'Tenant', 6)
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('States', 'States')
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('Cities', 'Cities')
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('Zip', 'Zip Codes')
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('Climate', 'Climate')
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Climate', 'Clear', 1)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Climate', 'Cloudy', 2)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Climate', 'Rain', 3)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Climate', 'Snow', 4)
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('Temp', 'Temperature')
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('Humidity', 'Humidity')
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('ConstructionType', 'Construction Type')
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('ConstructionType', 'Wood Frame', 1)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('ConstructionType', 'Masonry', 2)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('ConstructionType', 'Steel Frame', 3)
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('ApproxYearBuilt', 'Approximate Year Built')
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('ApproxArea', 'Approximate Area')
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('BuildingStyle', 'Building Style')
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('BuildingStyle', 'Single Family', 1)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('BuildingStyle', 'Townhouse', 2)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('BuildingStyle', 'Condominium', 3)
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('Stories', 'Stories')
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Stories', '1', 1)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Stories', '1.5', 2)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Stories', '2', 3)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Stories', '3', 4)
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('Orientation', 'Orientation')
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Orientation', 'North', 1)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Orientation', 'South', 2)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Orientation', 'East', 3)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Orientation', 'West', 4)
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('Furnished', 'Furnished')
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Furnished', 'Yes', 1)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Furnished', 'No', 2)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Furnished', 'Partially', 3)
INSERT INTO [LookupTypes] ([Key], [Name]) VALUES ('Foundation', 'Foundation')
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Foundation', 'Slab', 1)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Foundation', 'Crawl Space', 2)
INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort]) VALUES ('Foundation', 'Basement', 3)
-- The factory preset (036 PrintFormatPresetsDataTable.FactoryPresetID = 0) and the format groups of 038's reports.
SET IDENTITY_INSERT [PrintFormatPresets] ON;
INSERT INTO [PrintFormatPresets] ([ID], [Name]) VALUES (0, 'Factory Settings');
SET IDENTITY_INSERT [PrintFormatPresets] OFF;
INSERT INTO [PrintFormatGroups] ([Name], [DisplayName], [Sort]) VALUES ('Cover', 'Cover Page', 1)
INSERT INTO [PrintFormatGroups] ([Name], [DisplayName], [Sort]) VALUES ('GeneralInformation', 'General Information', 2)
INSERT INTO [PrintFormatGroups] ([Name], [DisplayName], [Sort]) VALUES ('Summary', 'Summary', 3)
INSERT INTO [PrintFormatGroups] ([Name], [DisplayName], [Sort]) VALUES ('Narratives', 'Narratives', 4)
INSERT INTO [PrintFormatGroups] ([Name], [DisplayName], [Sort]) VALUES ('Images', 'Images', 5)
INSERT INTO [PrintFormatGroups] ([Name], [DisplayName], [Sort]) VALUES ('Contacts', 'Contacts', 6)
INSERT INTO [PrintFormatGroups] ([Name], [DisplayName], [Sort]) VALUES ('Document', 'Documents', 7)
-- The factory preset's print format objects: all but the text may be edited (FormatMask 61), so each report keeps its designer text.
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'Title', 'Title', 61, 1, 0, 'Arial', 16, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'PreparedFor', 'Prepared For', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'PreparedForLabel', 'Prepared For Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'Address', 'Address', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'AddressLabel', 'Address Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'InspectionDate', 'Inspection Date', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'InspectionDateLabel', 'Inspection Date Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'RepresentedByName', 'Represented By Name', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'RepresentedByCompany', 'Represented By Company', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Cover', 'RepresentedByLabel', 'Represented By Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'Title', 'Title', 61, 1, 0, 'Arial', 16, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'Address', 'Address', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'AddressLabel', 'Address Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'DetailsLabel', 'Details Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'PictureLabel', 'Picture Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'ContactsLabel', 'Contacts Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'ConstructionLabel', 'Construction Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'StructuralLabel', 'Structural Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'WeatherLabel', 'Weather Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'CommentsLabel', 'Comments Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'DetailItemName', 'Detail Item Name', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'GeneralInformation', 'DetailItemValue', 'Detail Item Value', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Narratives', 'Section', 'Section', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Narratives', 'Category', 'Category', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Narratives', 'Component', 'Component', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Narratives', 'SeeFigureSetText', 'See Figure Set Text', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Narratives', 'NarrativeType', 'Narrative Type', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Narratives', 'NoDataLabel', 'No Data Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Images', 'Title', 'Title', 61, 1, 0, 'Arial', 16, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Images', 'FigureSetName', 'Figure Set Name', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Images', 'FigureSetDesc', 'Figure Set Desc', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Images', 'ImageCaption', 'Image Caption', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Images', 'NoDataLabel', 'No Data Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Summary', 'Title', 'Title', 61, 1, 0, 'Arial', 16, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Document', 'Title', 'Title', 61, 1, 0, 'Arial', 16, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Document', 'ClientInfo', 'Client Info', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Document', 'ClientInfoLabel', 'Client Info Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Document', 'Address', 'Address', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Document', 'AddressLabel', 'Address Label', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Contacts', 'ContactType', 'Contact Type', 61, 1, 0, 'Arial', 10, 1, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Contacts', 'ContactName', 'Contact Name', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
INSERT INTO [PrintFormatObjects] ([Preset_ID], [GroupName], [Name], [DisplayName], [FormatMask], [Visible], [Alignment], [FontName], [FontSize], [FontStyle], [ForeColorString], [BackColorString], [PaddingBefore], [PaddingAfter]) VALUES (0, 'Contacts', 'ContactInfo', 'Contact Info', 61, 1, 0, 'Arial', 10, 0, 'Black', 'Transparent', 0, 0)
GO

CREATE PROCEDURE [spLibraries_UpdateFromTransport]
    @ID int,
    @Name nvarchar(64),
    @Sort int,
    @PrintOptionsXML nvarchar(max),
    @VirtualColumnsXML xml,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [Libraries] SET [Name] = @Name,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [PrintOptionsXML] = @PrintOptionsXML,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spLibraries_InsertFromTransport]
    @Name nvarchar(64),
    @Sort int,
    @PrintOptionsXML nvarchar(max),
    @VirtualColumnsXML xml,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [Libraries] WHERE 1 = 1)
    INSERT INTO [Libraries] ([Name], [Sort], [PrintOptionsXML], [VirtualColumnsXML])
    VALUES (@Name, @Sort, @PrintOptionsXML, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spLibrarySections_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @Name nvarchar(64),
    @Sort int,
    @VirtualColumnsXML xml,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [LibrarySections] SET [Parent_ID] = @Parent_ID,
        [Name] = @Name,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spLibrarySections_InsertFromTransport]
    @Parent_ID int,
    @Name nvarchar(64),
    @Sort int,
    @VirtualColumnsXML xml,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibrarySections] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibrarySections] ([Parent_ID], [Name], [Sort], [VirtualColumnsXML])
    VALUES (@Parent_ID, @Name, @Sort, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spLibraryCategories_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @Name nvarchar(64),
    @Sort int,
    @VirtualColumnsXML xml,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [LibraryCategories] SET [Parent_ID] = @Parent_ID,
        [Name] = @Name,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spLibraryCategories_InsertFromTransport]
    @Parent_ID int,
    @Name nvarchar(64),
    @Sort int,
    @VirtualColumnsXML xml,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryCategories] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibraryCategories] ([Parent_ID], [Name], [Sort], [VirtualColumnsXML])
    VALUES (@Parent_ID, @Name, @Sort, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spLibraryComponents_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @Name nvarchar(64),
    @Sort int,
    @VirtualColumnsXML xml,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [LibraryComponents] SET [Parent_ID] = @Parent_ID,
        [Name] = @Name,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spLibraryComponents_InsertFromTransport]
    @Parent_ID int,
    @Name nvarchar(64),
    @Sort int,
    @VirtualColumnsXML xml,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryComponents] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibraryComponents] ([Parent_ID], [Name], [Sort], [VirtualColumnsXML])
    VALUES (@Parent_ID, @Name, @Sort, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spLibraryNarratives_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @NarrativeType nvarchar(64),
    @Summary nvarchar(256),
    @FullText nvarchar(max),
    @Selected bit,
    @Sort int,
    @VirtualColumnsXML xml,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [LibraryNarratives] SET [Parent_ID] = @Parent_ID,
        [NarrativeType] = @NarrativeType,
        [Summary] = @Summary,
        [FullText] = @FullText,
        [Selected] = @Selected,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spLibraryNarratives_InsertFromTransport]
    @Parent_ID int,
    @NarrativeType nvarchar(64),
    @Summary nvarchar(256),
    @FullText nvarchar(max),
    @Selected bit,
    @Sort int,
    @VirtualColumnsXML xml,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryNarratives] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibraryNarratives] ([Parent_ID], [NarrativeType], [Summary], [FullText], [Selected], [Sort], [VirtualColumnsXML])
    VALUES (@Parent_ID, @NarrativeType, @Summary, @FullText, @Selected, @Sort, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spLibraryNarrativePictures_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @Caption nvarchar(64),
    @Sort int,
    @OriginalImageData varbinary(max),
    @AnnotationData varbinary(max),
    @CompositeImageData varbinary(max),
    @CompositeThumbnailData varbinary(max),
    @VirtualColumnsXML xml,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [LibraryNarrativePictures] SET [Parent_ID] = @Parent_ID,
        [Caption] = @Caption,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [OriginalImageData] = @OriginalImageData,
        [AnnotationData] = @AnnotationData,
        [CompositeImageData] = @CompositeImageData,
        [CompositeThumbnailData] = @CompositeThumbnailData,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spLibraryNarrativePictures_InsertFromTransport]
    @Parent_ID int,
    @Caption nvarchar(64),
    @Sort int,
    @OriginalImageData varbinary(max),
    @AnnotationData varbinary(max),
    @CompositeImageData varbinary(max),
    @CompositeThumbnailData varbinary(max),
    @VirtualColumnsXML xml,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryNarrativePictures] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibraryNarrativePictures] ([Parent_ID], [Caption], [Sort], [OriginalImageData], [AnnotationData], [CompositeImageData], [CompositeThumbnailData], [VirtualColumnsXML])
    VALUES (@Parent_ID, @Caption, @Sort, @OriginalImageData, @AnnotationData, @CompositeImageData, @CompositeThumbnailData, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spLibraryDocuments_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @DocumentType_ID int,
    @ContentType_ID int,
    @Name nvarchar(128),
    @Content nvarchar(max),
    @Sort int,
    @VirtualColumnsXML xml,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [LibraryDocuments] SET [Parent_ID] = @Parent_ID,
        [DocumentType_ID] = @DocumentType_ID,
        [ContentType_ID] = @ContentType_ID,
        [Name] = @Name,
        [Content] = @Content,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spLibraryDocuments_InsertFromTransport]
    @Parent_ID int,
    @DocumentType_ID int,
    @ContentType_ID int,
    @Name nvarchar(128),
    @Content nvarchar(max),
    @Sort int,
    @VirtualColumnsXML xml,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryDocuments] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibraryDocuments] ([Parent_ID], [DocumentType_ID], [ContentType_ID], [Name], [Content], [Sort], [VirtualColumnsXML])
    VALUES (@Parent_ID, @DocumentType_ID, @ContentType_ID, @Name, @Content, @Sort, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spLibraryGeneralComments_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @Sort int,
    @Selected bit,
    @Summary nvarchar(256),
    @FullText nvarchar(max),
    @VirtualColumnsXML xml,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [LibraryGeneralComments] SET [Parent_ID] = @Parent_ID,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [Selected] = @Selected,
        [Summary] = @Summary,
        [FullText] = @FullText,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spLibraryGeneralComments_InsertFromTransport]
    @Parent_ID int,
    @Sort int,
    @Selected bit,
    @Summary nvarchar(256),
    @FullText nvarchar(max),
    @VirtualColumnsXML xml,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryGeneralComments] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibraryGeneralComments] ([Parent_ID], [Sort], [Selected], [Summary], [FullText], [VirtualColumnsXML])
    VALUES (@Parent_ID, @Sort, @Selected, @Summary, @FullText, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspections_UpdateFromTransport]
    @ID int,
    @Name nvarchar(128),
    @Library_ID int,
    @Invoice_ID int,
    @CoverImageData varbinary(max),
    @CoverImageThumbnailData varbinary(max),
    @ChildSectionsLoaded bit,
    @ChildDocumentsLoaded bit,
    @ChildGeneralCommentsLoaded bit,
    @Sort int,
    @PrintOptionsXML nvarchar(max),
    @VirtualColumnsXML xml,
    @Library_Name nvarchar(64),
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    SET @Library_ID = (SELECT [ID] FROM [Libraries] WHERE [Name] = @Library_Name)
    UPDATE [Inspections] SET [Name] = @Name,
        [Library_ID] = @Library_ID,
        [CoverImageData] = @CoverImageData,
        [CoverImageThumbnailData] = @CoverImageThumbnailData,
        [ChildSectionsLoaded] = @ChildSectionsLoaded,
        [ChildDocumentsLoaded] = @ChildDocumentsLoaded,
        [ChildGeneralCommentsLoaded] = @ChildGeneralCommentsLoaded,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE ISNULL(@Sort, [Sort]) END,
        [PrintOptionsXML] = @PrintOptionsXML,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspections_InsertFromTransport]
    @Name nvarchar(128),
    @Library_ID int,
    @Invoice_ID int,
    @CoverImageData varbinary(max),
    @CoverImageThumbnailData varbinary(max),
    @ChildSectionsLoaded bit,
    @ChildDocumentsLoaded bit,
    @ChildGeneralCommentsLoaded bit,
    @Sort int,
    @PrintOptionsXML nvarchar(max),
    @VirtualColumnsXML xml,
    @Library_Name nvarchar(64),
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    SET @Library_ID = (SELECT [ID] FROM [Libraries] WHERE [Name] = @Library_Name)
    -- The invoice is restored after its inspection and links itself (spInvoices_InsertFromTransport).
    SET @Invoice_ID = NULL
    -- Without a Sort the inspection goes last: the inspection list numbers a new inspection from its neighbour's Sort.
    IF @RecalcSort = 1 OR @Sort IS NULL
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [Inspections] WHERE 1 = 1)
    INSERT INTO [Inspections] ([Name], [Library_ID], [Invoice_ID], [CoverImageData], [CoverImageThumbnailData], [ChildSectionsLoaded], [ChildDocumentsLoaded], [ChildGeneralCommentsLoaded], [Sort], [PrintOptionsXML], [VirtualColumnsXML])
    VALUES (@Name, @Library_ID, @Invoice_ID, @CoverImageData, @CoverImageThumbnailData, @ChildSectionsLoaded, @ChildDocumentsLoaded, @ChildGeneralCommentsLoaded, @Sort, @PrintOptionsXML, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspectionSections_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @LibraryItem_ID int,
    @Name nvarchar(64),
    @Sort int,
    @ItemState int,
    @ChildrenLoaded bit,
    @VirtualColumnsXML xml,
    @LibraryItem_Name nvarchar(64),
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    -- The library item is kept only where this database holds it under the same name.
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibrarySections] WHERE [ID] = @LibraryItem_ID AND [Name] = @LibraryItem_Name)
    UPDATE [InspectionSections] SET [Parent_ID] = @Parent_ID,
        [LibraryItem_ID] = @LibraryItem_ID,
        [Name] = @Name,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [ItemState] = @ItemState,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspectionSections_InsertFromTransport]
    @Parent_ID int,
    @LibraryItem_ID int,
    @Name nvarchar(64),
    @Sort int,
    @ItemState int,
    @ChildrenLoaded bit,
    @VirtualColumnsXML xml,
    @LibraryItem_Name nvarchar(64),
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibrarySections] WHERE [ID] = @LibraryItem_ID AND [Name] = @LibraryItem_Name)
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionSections] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionSections] ([Parent_ID], [LibraryItem_ID], [Name], [Sort], [ItemState], [VirtualColumnsXML])
    VALUES (@Parent_ID, @LibraryItem_ID, @Name, @Sort, @ItemState, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspectionCategories_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @LibraryItem_ID int,
    @Name nvarchar(64),
    @Sort int,
    @ItemState int,
    @ChildrenLoaded bit,
    @VirtualColumnsXML xml,
    @LibraryItem_Name nvarchar(64),
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    -- The library item is kept only where this database holds it under the same name.
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryCategories] WHERE [ID] = @LibraryItem_ID AND [Name] = @LibraryItem_Name)
    UPDATE [InspectionCategories] SET [Parent_ID] = @Parent_ID,
        [LibraryItem_ID] = @LibraryItem_ID,
        [Name] = @Name,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [ItemState] = @ItemState,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspectionCategories_InsertFromTransport]
    @Parent_ID int,
    @LibraryItem_ID int,
    @Name nvarchar(64),
    @Sort int,
    @ItemState int,
    @ChildrenLoaded bit,
    @VirtualColumnsXML xml,
    @LibraryItem_Name nvarchar(64),
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryCategories] WHERE [ID] = @LibraryItem_ID AND [Name] = @LibraryItem_Name)
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionCategories] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionCategories] ([Parent_ID], [LibraryItem_ID], [Name], [Sort], [ItemState], [VirtualColumnsXML])
    VALUES (@Parent_ID, @LibraryItem_ID, @Name, @Sort, @ItemState, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspectionComponents_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @LibraryItem_ID int,
    @Name nvarchar(64),
    @Sort int,
    @ItemState int,
    @ChildrenLoaded bit,
    @VirtualColumnsXML xml,
    @LibraryItem_Name nvarchar(64),
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    -- The library item is kept only where this database holds it under the same name.
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryComponents] WHERE [ID] = @LibraryItem_ID AND [Name] = @LibraryItem_Name)
    UPDATE [InspectionComponents] SET [Parent_ID] = @Parent_ID,
        [LibraryItem_ID] = @LibraryItem_ID,
        [Name] = @Name,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [ItemState] = @ItemState,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspectionComponents_InsertFromTransport]
    @Parent_ID int,
    @LibraryItem_ID int,
    @Name nvarchar(64),
    @Sort int,
    @ItemState int,
    @ChildrenLoaded bit,
    @VirtualColumnsXML xml,
    @LibraryItem_Name nvarchar(64),
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryComponents] WHERE [ID] = @LibraryItem_ID AND [Name] = @LibraryItem_Name)
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionComponents] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionComponents] ([Parent_ID], [LibraryItem_ID], [Name], [Sort], [ItemState], [VirtualColumnsXML])
    VALUES (@Parent_ID, @LibraryItem_ID, @Name, @Sort, @ItemState, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspectionNarratives_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @LibraryItem_ID int,
    @Summary nvarchar(256),
    @Sort int,
    @FullText nvarchar(max),
    @NarrativeType nvarchar(64),
    @Selected bit,
    @ChildrenLoaded bit,
    @VirtualColumnsXML xml,
    @LibraryItem_Summary nvarchar(256),
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    -- The library item is kept only where this database holds it under the same summary.
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryNarratives] WHERE [ID] = @LibraryItem_ID AND [Summary] = @LibraryItem_Summary)
    UPDATE [InspectionNarratives] SET [Parent_ID] = @Parent_ID,
        [LibraryItem_ID] = @LibraryItem_ID,
        [Summary] = @Summary,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [FullText] = @FullText,
        [NarrativeType] = @NarrativeType,
        [Selected] = @Selected,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspectionNarratives_InsertFromTransport]
    @Parent_ID int,
    @LibraryItem_ID int,
    @Summary nvarchar(256),
    @Sort int,
    @FullText nvarchar(max),
    @NarrativeType nvarchar(64),
    @Selected bit,
    @ChildrenLoaded bit,
    @VirtualColumnsXML xml,
    @LibraryItem_Summary nvarchar(256),
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryNarratives] WHERE [ID] = @LibraryItem_ID AND [Summary] = @LibraryItem_Summary)
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionNarratives] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionNarratives] ([Parent_ID], [LibraryItem_ID], [Summary], [Sort], [FullText], [NarrativeType], [Selected], [VirtualColumnsXML])
    VALUES (@Parent_ID, @LibraryItem_ID, @Summary, @Sort, @FullText, @NarrativeType, @Selected, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspectionNarrativePictures_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @LibraryItem_ID int,
    @Caption nvarchar(64),
    @Sort int,
    @OriginalImageData varbinary(max),
    @AnnotationData varbinary(max),
    @CompositeImageData varbinary(max),
    @CompositeThumbnailData varbinary(max),
    @VirtualColumnsXML xml,
    @LibraryItem_Caption nvarchar(64),
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    -- The library item is kept only where this database holds it under the same caption.
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryNarrativePictures] WHERE [ID] = @LibraryItem_ID AND [Caption] = @LibraryItem_Caption)
    UPDATE [InspectionNarrativePictures] SET [Parent_ID] = @Parent_ID,
        [LibraryItem_ID] = @LibraryItem_ID,
        [Caption] = @Caption,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [OriginalImageData] = @OriginalImageData,
        [AnnotationData] = @AnnotationData,
        [CompositeImageData] = @CompositeImageData,
        [CompositeThumbnailData] = @CompositeThumbnailData,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspectionNarrativePictures_InsertFromTransport]
    @Parent_ID int,
    @LibraryItem_ID int,
    @Caption nvarchar(64),
    @Sort int,
    @OriginalImageData varbinary(max),
    @AnnotationData varbinary(max),
    @CompositeImageData varbinary(max),
    @CompositeThumbnailData varbinary(max),
    @VirtualColumnsXML xml,
    @LibraryItem_Caption nvarchar(64),
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryNarrativePictures] WHERE [ID] = @LibraryItem_ID AND [Caption] = @LibraryItem_Caption)
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionNarrativePictures] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionNarrativePictures] ([Parent_ID], [LibraryItem_ID], [Caption], [Sort], [OriginalImageData], [AnnotationData], [CompositeImageData], [CompositeThumbnailData], [VirtualColumnsXML])
    VALUES (@Parent_ID, @LibraryItem_ID, @Caption, @Sort, @OriginalImageData, @AnnotationData, @CompositeImageData, @CompositeThumbnailData, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspectionDocuments_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @DocumentType_ID int,
    @ContentType_ID int,
    @LibraryItem_ID int,
    @Name nvarchar(128),
    @Content nvarchar(max),
    @Sort int,
    @VirtualColumnsXML xml,
    @LibraryItem_Name nvarchar(128),
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    -- The library item is kept only where this database holds it under the same name.
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryDocuments] WHERE [ID] = @LibraryItem_ID AND [Name] = @LibraryItem_Name)
    UPDATE [InspectionDocuments] SET [Parent_ID] = @Parent_ID,
        [DocumentType_ID] = @DocumentType_ID,
        [ContentType_ID] = @ContentType_ID,
        [LibraryItem_ID] = @LibraryItem_ID,
        [Name] = @Name,
        [Content] = @Content,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspectionDocuments_InsertFromTransport]
    @Parent_ID int,
    @DocumentType_ID int,
    @ContentType_ID int,
    @LibraryItem_ID int,
    @Name nvarchar(128),
    @Content nvarchar(max),
    @Sort int,
    @VirtualColumnsXML xml,
    @LibraryItem_Name nvarchar(128),
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryDocuments] WHERE [ID] = @LibraryItem_ID AND [Name] = @LibraryItem_Name)
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionDocuments] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionDocuments] ([Parent_ID], [DocumentType_ID], [ContentType_ID], [LibraryItem_ID], [Name], [Content], [Sort], [VirtualColumnsXML])
    VALUES (@Parent_ID, @DocumentType_ID, @ContentType_ID, @LibraryItem_ID, @Name, @Content, @Sort, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspectionContacts_UpdateFromTransport]
    @ID int,
    @Inspection_ID int,
    @ContactType nvarchar(64),
    @Name nvarchar(128),
    @Company nvarchar(128),
    @PhotoData varbinary(max),
    @IsClientRepresentative bit,
    @Sort int,
    @VirtualColumnsXML xml,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [InspectionContacts] SET [Inspection_ID] = @Inspection_ID,
        [ContactType] = @ContactType,
        [Name] = @Name,
        [Company] = @Company,
        [PhotoData] = @PhotoData,
        [IsClientRepresentative] = @IsClientRepresentative,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspectionContacts_InsertFromTransport]
    @Inspection_ID int,
    @ContactType nvarchar(64),
    @Name nvarchar(128),
    @Company nvarchar(128),
    @PhotoData varbinary(max),
    @IsClientRepresentative bit,
    @Sort int,
    @VirtualColumnsXML xml,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionContacts] WHERE [Inspection_ID] = @Inspection_ID)
    INSERT INTO [InspectionContacts] ([Inspection_ID], [ContactType], [Name], [Company], [PhotoData], [IsClientRepresentative], [Sort], [VirtualColumnsXML])
    VALUES (@Inspection_ID, @ContactType, @Name, @Company, @PhotoData, @IsClientRepresentative, @Sort, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspectionGeneralComments_UpdateFromTransport]
    @ID int,
    @Parent_ID int,
    @LibraryItem_ID int,
    @Sort int,
    @Selected bit,
    @Summary nvarchar(256),
    @FullText nvarchar(max),
    @VirtualColumnsXML xml,
    @LibraryItem_Summary nvarchar(256),
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    -- The library item is kept only where this database holds it under the same summary.
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryGeneralComments] WHERE [ID] = @LibraryItem_ID AND [Summary] = @LibraryItem_Summary)
    UPDATE [InspectionGeneralComments] SET [Parent_ID] = @Parent_ID,
        [LibraryItem_ID] = @LibraryItem_ID,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END,
        [Selected] = @Selected,
        [Summary] = @Summary,
        [FullText] = @FullText,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspectionGeneralComments_InsertFromTransport]
    @Parent_ID int,
    @LibraryItem_ID int,
    @Sort int,
    @Selected bit,
    @Summary nvarchar(256),
    @FullText nvarchar(max),
    @VirtualColumnsXML xml,
    @LibraryItem_Summary nvarchar(256),
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    SET @LibraryItem_ID = (SELECT [ID] FROM [LibraryGeneralComments] WHERE [ID] = @LibraryItem_ID AND [Summary] = @LibraryItem_Summary)
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionGeneralComments] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionGeneralComments] ([Parent_ID], [LibraryItem_ID], [Sort], [Selected], [Summary], [FullText], [VirtualColumnsXML])
    VALUES (@Parent_ID, @LibraryItem_ID, @Sort, @Selected, @Summary, @FullText, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInvoices_UpdateFromTransport]
    @ID int,
    @ContactPhotoData varbinary(max),
    @VirtualColumnsXML xml,
    @Inspection_ID int
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [Inspections] SET [Invoice_ID] = @ID WHERE [ID] = @Inspection_ID
    UPDATE [Invoices] SET [ContactPhotoData] = @ContactPhotoData,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInvoices_InsertFromTransport]
    @ContactPhotoData varbinary(max),
    @VirtualColumnsXML xml,
    @Inspection_ID int
AS
BEGIN
    SET NOCOUNT ON;
    INSERT INTO [Invoices] ([ContactPhotoData], [VirtualColumnsXML])
    VALUES (@ContactPhotoData, @VirtualColumnsXML)
    DECLARE @NewID int
    SET @NewID = SCOPE_IDENTITY()
    UPDATE [Inspections] SET [Invoice_ID] = @NewID WHERE [ID] = @Inspection_ID
END
GO
CREATE PROCEDURE [spInvoiceLineItems_UpdateFromTransport]
    @ID int,
    @Invoice_ID int,
    @Quantity int,
    @Description nvarchar(128),
    @Cost money,
    @IsTaxable bit,
    @IsSelected bit,
    @VirtualColumnsXML xml
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [InvoiceLineItems] SET [Invoice_ID] = @Invoice_ID,
        [Quantity] = @Quantity,
        [Description] = @Description,
        [Cost] = @Cost,
        [IsTaxable] = @IsTaxable,
        [IsSelected] = @IsSelected,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInvoiceLineItems_InsertFromTransport]
    @Invoice_ID int,
    @Quantity int,
    @Description nvarchar(128),
    @Cost money,
    @IsTaxable bit,
    @IsSelected bit,
    @VirtualColumnsXML xml
AS
BEGIN
    SET NOCOUNT ON;
    INSERT INTO [InvoiceLineItems] ([Invoice_ID], [Quantity], [Description], [Cost], [IsTaxable], [IsSelected], [VirtualColumnsXML])
    VALUES (@Invoice_ID, @Quantity, @Description, @Cost, @IsTaxable, @IsSelected, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spContacts_UpdateFromTransport]
    @ID int,
    @Name nvarchar(128),
    @Company nvarchar(128),
    @PhotoData varbinary(max),
    @VirtualColumnsXML xml
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [Contacts] SET [Name] = @Name,
        [Company] = @Company,
        [PhotoData] = @PhotoData,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spContacts_InsertFromTransport]
    @Name nvarchar(128),
    @Company nvarchar(128),
    @PhotoData varbinary(max),
    @VirtualColumnsXML xml
AS
BEGIN
    SET NOCOUNT ON;
    INSERT INTO [Contacts] ([Name], [Company], [PhotoData], [VirtualColumnsXML])
    VALUES (@Name, @Company, @PhotoData, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spLookupTypes_UpdateFromTransport]
    @Key nvarchar(16),
    @Name nvarchar(32)
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [LookupTypes] SET [Name] = @Name
    WHERE [Key] = @Key
END
GO
CREATE PROCEDURE [spLookupTypes_InsertFromTransport]
    @Key nvarchar(16),
    @Name nvarchar(32)
AS
BEGIN
    SET NOCOUNT ON;
    INSERT INTO [LookupTypes] ([Key], [Name])
    VALUES (@Key, @Name)
END
GO
CREATE PROCEDURE [spLookupValues_UpdateFromTransport]
    @ID int,
    @LookupType_Key nvarchar(16),
    @Value nvarchar(64),
    @Sort int,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [LookupValues] SET [LookupType_Key] = @LookupType_Key,
        [Value] = @Value,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spLookupValues_InsertFromTransport]
    @LookupType_Key nvarchar(16),
    @Value nvarchar(64),
    @Sort int,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LookupValues] WHERE [LookupType_Key] = @LookupType_Key)
    INSERT INTO [LookupValues] ([LookupType_Key], [Value], [Sort])
    VALUES (@LookupType_Key, @Value, @Sort)
END
GO
CREATE PROCEDURE [spNarrativeTypes_UpdateFromTransport]
    @ID int,
    @Name nvarchar(64),
    @ColorString nvarchar(32),
    @Sort int,
    @IgnoreSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [NarrativeTypes] SET [Name] = @Name,
        [ColorString] = @ColorString,
        [Sort] = CASE WHEN @IgnoreSort = 1 THEN [Sort] ELSE @Sort END
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spNarrativeTypes_InsertFromTransport]
    @Name nvarchar(64),
    @ColorString nvarchar(32),
    @Sort int,
    @RecalcSort bit = 0
AS
BEGIN
    SET NOCOUNT ON;
    IF @RecalcSort = 1
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [NarrativeTypes] WHERE 1 = 1)
    INSERT INTO [NarrativeTypes] ([Name], [ColorString], [Sort])
    VALUES (@Name, @ColorString, @Sort)
END
GO
CREATE PROCEDURE [spCompanyInfo_UpdateFromTransport]
    @ID int,
    @ContactName nvarchar(64),
    @CompanyName nvarchar(64),
    @LogoData varbinary(max),
    @VirtualColumnsXML xml
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [CompanyInfo] SET [ContactName] = @ContactName,
        [CompanyName] = @CompanyName,
        [LogoData] = @LogoData,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spCompanyInfo_InsertFromTransport]
    @ContactName nvarchar(64),
    @CompanyName nvarchar(64),
    @LogoData varbinary(max),
    @VirtualColumnsXML xml
AS
BEGIN
    SET NOCOUNT ON;
    INSERT INTO [CompanyInfo] ([ContactName], [CompanyName], [LogoData], [VirtualColumnsXML])
    VALUES (@ContactName, @CompanyName, @LogoData, @VirtualColumnsXML)
END
GO
CREATE PROCEDURE [spInspectionHistory_UpdateFromTransport]
    @ID int,
    @Inspection_ID int,
    @Name nvarchar(128),
    @ClientName nvarchar(128),
    @Contacts nvarchar(max),
    @VirtualColumnsXML xml
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [InspectionHistory] SET [Inspection_ID] = @Inspection_ID,
        [Name] = @Name,
        [ClientName] = @ClientName,
        [Contacts] = @Contacts,
        [VirtualColumnsXML] = @VirtualColumnsXML
    WHERE [ID] = @ID
END
GO
CREATE PROCEDURE [spInspectionHistory_InsertFromTransport]
    @Inspection_ID int,
    @Name nvarchar(128),
    @ClientName nvarchar(128),
    @Contacts nvarchar(max),
    @VirtualColumnsXML xml
AS
BEGIN
    SET NOCOUNT ON;
    INSERT INTO [InspectionHistory] ([Inspection_ID], [Name], [ClientName], [Contacts], [VirtualColumnsXML])
    VALUES (@Inspection_ID, @Name, @ClientName, @Contacts, @VirtualColumnsXML)
END
GO

-- Result sets in the order of TransportBase.LibraryTables (read by position); @ID NULL backs up every library.
CREATE PROCEDURE [spBackup_Libraries]
    @ID int = NULL
AS
BEGIN
    SET NOCOUNT ON;
    SELECT l.[ID], l.[Name], l.[Sort], l.[PrintOptionsXML], l.[VirtualColumnsXML] FROM [Libraries] l WHERE (@ID IS NULL OR l.[ID] = @ID) ORDER BY l.[Sort], l.[Name]
    SELECT t0.[ID], t0.[Parent_ID], t0.[Name], t0.[Sort], t0.[VirtualColumnsXML] FROM [LibrarySections] t0 INNER JOIN [Libraries] l ON l.[ID] = t0.[Parent_ID] WHERE (@ID IS NULL OR l.[ID] = @ID) ORDER BY t0.[Sort]
    SELECT t1.[ID], t1.[Parent_ID], t1.[Name], t1.[Sort], t1.[VirtualColumnsXML] FROM [LibraryCategories] t1 INNER JOIN [LibrarySections] t0 ON t0.[ID] = t1.[Parent_ID] INNER JOIN [Libraries] l ON l.[ID] = t0.[Parent_ID] WHERE (@ID IS NULL OR l.[ID] = @ID) ORDER BY t1.[Sort]
    SELECT t2.[ID], t2.[Parent_ID], t2.[Name], t2.[Sort], t2.[VirtualColumnsXML] FROM [LibraryComponents] t2 INNER JOIN [LibraryCategories] t1 ON t1.[ID] = t2.[Parent_ID] INNER JOIN [LibrarySections] t0 ON t0.[ID] = t1.[Parent_ID] INNER JOIN [Libraries] l ON l.[ID] = t0.[Parent_ID] WHERE (@ID IS NULL OR l.[ID] = @ID) ORDER BY t2.[Sort]
    SELECT t3.[ID], t3.[Parent_ID], t3.[NarrativeType], t3.[Summary], t3.[FullText], t3.[Selected], t3.[Sort], t3.[VirtualColumnsXML] FROM [LibraryNarratives] t3 INNER JOIN [LibraryComponents] t2 ON t2.[ID] = t3.[Parent_ID] INNER JOIN [LibraryCategories] t1 ON t1.[ID] = t2.[Parent_ID] INNER JOIN [LibrarySections] t0 ON t0.[ID] = t1.[Parent_ID] INNER JOIN [Libraries] l ON l.[ID] = t0.[Parent_ID] WHERE (@ID IS NULL OR l.[ID] = @ID) ORDER BY t3.[Sort]
    SELECT t4.[ID], t4.[Parent_ID], t4.[Caption], t4.[Sort], t4.[OriginalImageData], t4.[AnnotationData], t4.[CompositeImageData], t4.[CompositeThumbnailData], t4.[VirtualColumnsXML] FROM [LibraryNarrativePictures] t4 INNER JOIN [LibraryNarratives] t3 ON t3.[ID] = t4.[Parent_ID] INNER JOIN [LibraryComponents] t2 ON t2.[ID] = t3.[Parent_ID] INNER JOIN [LibraryCategories] t1 ON t1.[ID] = t2.[Parent_ID] INNER JOIN [LibrarySections] t0 ON t0.[ID] = t1.[Parent_ID] INNER JOIN [Libraries] l ON l.[ID] = t0.[Parent_ID] WHERE (@ID IS NULL OR l.[ID] = @ID) ORDER BY t4.[Sort]
    SELECT d.[ID], d.[Parent_ID], d.[DocumentType_ID], d.[ContentType_ID], d.[Name], d.[Content], d.[Sort], d.[VirtualColumnsXML] FROM [LibraryDocuments] d INNER JOIN [Libraries] l ON l.[ID] = d.[Parent_ID] WHERE (@ID IS NULL OR l.[ID] = @ID) ORDER BY d.[Sort]
    SELECT d.[ID], d.[Parent_ID], d.[Sort], d.[Selected], d.[Summary], d.[FullText], d.[VirtualColumnsXML] FROM [LibraryGeneralComments] d INNER JOIN [Libraries] l ON l.[ID] = d.[Parent_ID] WHERE (@ID IS NULL OR l.[ID] = @ID) ORDER BY d.[Sort]
END
GO
-- Result sets in the order of TransportBase.InspectionTables, each with the name of the library item it came from.
CREATE PROCEDURE [spBackup_Inspections]
    @ID int = NULL
AS
BEGIN
    SET NOCOUNT ON;
    SELECT i.[ID], i.[Name], i.[Library_ID], i.[Invoice_ID], i.[CoverImageData], i.[CoverImageThumbnailData], i.[ChildSectionsLoaded], i.[ChildDocumentsLoaded], i.[ChildGeneralCommentsLoaded], i.[Sort], i.[PrintOptionsXML], i.[VirtualColumnsXML], l.[Name] AS [Library_Name] FROM [Inspections] i LEFT JOIN [Libraries] l ON l.[ID] = i.[Library_ID] WHERE (@ID IS NULL OR i.[ID] = @ID)
    SELECT t0.[ID], t0.[Parent_ID], t0.[LibraryItem_ID], t0.[Name], t0.[Sort], t0.[ItemState], t0.[VirtualColumnsXML], li.[Name] AS [LibraryItem_Name], CAST(1 AS bit) AS [ChildrenLoaded] FROM [InspectionSections] t0 INNER JOIN [Inspections] i ON i.[ID] = t0.[Parent_ID] LEFT JOIN [LibrarySections] li ON li.[ID] = t0.[LibraryItem_ID] WHERE (@ID IS NULL OR i.[ID] = @ID) ORDER BY t0.[Sort]
    SELECT t1.[ID], t1.[Parent_ID], t1.[LibraryItem_ID], t1.[Name], t1.[Sort], t1.[ItemState], t1.[VirtualColumnsXML], li.[Name] AS [LibraryItem_Name], CAST(1 AS bit) AS [ChildrenLoaded] FROM [InspectionCategories] t1 INNER JOIN [InspectionSections] t0 ON t0.[ID] = t1.[Parent_ID] INNER JOIN [Inspections] i ON i.[ID] = t0.[Parent_ID] LEFT JOIN [LibraryCategories] li ON li.[ID] = t1.[LibraryItem_ID] WHERE (@ID IS NULL OR i.[ID] = @ID) ORDER BY t1.[Sort]
    SELECT t2.[ID], t2.[Parent_ID], t2.[LibraryItem_ID], t2.[Name], t2.[Sort], t2.[ItemState], t2.[VirtualColumnsXML], li.[Name] AS [LibraryItem_Name], CAST(1 AS bit) AS [ChildrenLoaded] FROM [InspectionComponents] t2 INNER JOIN [InspectionCategories] t1 ON t1.[ID] = t2.[Parent_ID] INNER JOIN [InspectionSections] t0 ON t0.[ID] = t1.[Parent_ID] INNER JOIN [Inspections] i ON i.[ID] = t0.[Parent_ID] LEFT JOIN [LibraryComponents] li ON li.[ID] = t2.[LibraryItem_ID] WHERE (@ID IS NULL OR i.[ID] = @ID) ORDER BY t2.[Sort]
    SELECT t3.[ID], t3.[Parent_ID], t3.[LibraryItem_ID], t3.[Summary], t3.[Sort], t3.[FullText], t3.[NarrativeType], t3.[Selected], t3.[VirtualColumnsXML], li.[Summary] AS [LibraryItem_Summary], CAST(1 AS bit) AS [ChildrenLoaded] FROM [InspectionNarratives] t3 INNER JOIN [InspectionComponents] t2 ON t2.[ID] = t3.[Parent_ID] INNER JOIN [InspectionCategories] t1 ON t1.[ID] = t2.[Parent_ID] INNER JOIN [InspectionSections] t0 ON t0.[ID] = t1.[Parent_ID] INNER JOIN [Inspections] i ON i.[ID] = t0.[Parent_ID] LEFT JOIN [LibraryNarratives] li ON li.[ID] = t3.[LibraryItem_ID] WHERE (@ID IS NULL OR i.[ID] = @ID) ORDER BY t3.[Sort]
    SELECT t4.[ID], t4.[Parent_ID], t4.[LibraryItem_ID], t4.[Caption], t4.[Sort], t4.[OriginalImageData], t4.[AnnotationData], t4.[CompositeImageData], t4.[CompositeThumbnailData], t4.[VirtualColumnsXML], li.[Caption] AS [LibraryItem_Caption] FROM [InspectionNarrativePictures] t4 INNER JOIN [InspectionNarratives] t3 ON t3.[ID] = t4.[Parent_ID] INNER JOIN [InspectionComponents] t2 ON t2.[ID] = t3.[Parent_ID] INNER JOIN [InspectionCategories] t1 ON t1.[ID] = t2.[Parent_ID] INNER JOIN [InspectionSections] t0 ON t0.[ID] = t1.[Parent_ID] INNER JOIN [Inspections] i ON i.[ID] = t0.[Parent_ID] LEFT JOIN [LibraryNarrativePictures] li ON li.[ID] = t4.[LibraryItem_ID] WHERE (@ID IS NULL OR i.[ID] = @ID) ORDER BY t4.[Sort]
    SELECT d.[ID], d.[Parent_ID], d.[DocumentType_ID], d.[ContentType_ID], d.[LibraryItem_ID], d.[Name], d.[Content], d.[Sort], d.[VirtualColumnsXML], li.[Name] AS [LibraryItem_Name] FROM [InspectionDocuments] d INNER JOIN [Inspections] i ON i.[ID] = d.[Parent_ID] LEFT JOIN [LibraryDocuments] li ON li.[ID] = d.[LibraryItem_ID] WHERE (@ID IS NULL OR i.[ID] = @ID) ORDER BY d.[Sort]
    SELECT d.[ID], d.[Inspection_ID], d.[ContactType], d.[Name], d.[Company], d.[PhotoData], d.[IsClientRepresentative], d.[Sort], d.[VirtualColumnsXML] FROM [InspectionContacts] d INNER JOIN [Inspections] i ON i.[ID] = d.[Inspection_ID] WHERE (@ID IS NULL OR i.[ID] = @ID) ORDER BY d.[Sort]
    SELECT d.[ID], d.[Parent_ID], d.[LibraryItem_ID], d.[Sort], d.[Selected], d.[Summary], d.[FullText], d.[VirtualColumnsXML], li.[Summary] AS [LibraryItem_Summary] FROM [InspectionGeneralComments] d INNER JOIN [Inspections] i ON i.[ID] = d.[Parent_ID] LEFT JOIN [LibraryGeneralComments] li ON li.[ID] = d.[LibraryItem_ID] WHERE (@ID IS NULL OR i.[ID] = @ID) ORDER BY d.[Sort]
    SELECT v.[ID], v.[ContactPhotoData], v.[VirtualColumnsXML], i.[ID] AS [Inspection_ID] FROM [Invoices] v INNER JOIN [Inspections] i ON i.[Invoice_ID] = v.[ID] WHERE (@ID IS NULL OR i.[ID] = @ID)
    SELECT d.[ID], d.[Invoice_ID], d.[Quantity], d.[Description], d.[Cost], d.[IsTaxable], d.[IsSelected], d.[VirtualColumnsXML] FROM [InvoiceLineItems] d INNER JOIN [Inspections] i ON i.[Invoice_ID] = d.[Invoice_ID] WHERE (@ID IS NULL OR i.[ID] = @ID)
END
GO
-- Result sets in the order of TransportBase.SystemTables.
CREATE PROCEDURE [spBackup_System]
AS
BEGIN
    SET NOCOUNT ON;
    SELECT [ID], [Name], [ColorString], [Sort] FROM [NarrativeTypes]
    SELECT [Key], [Name] FROM [LookupTypes]
    SELECT [ID], [LookupType_Key], [Value], [Sort] FROM [LookupValues]
    SELECT [ID], [ContactName], [CompanyName], [LogoData], [VirtualColumnsXML] FROM [CompanyInfo]
END
GO
-- The inspection history rows that pass the history panel's filters (Nothing or empty leaves a filter out). City, state,
-- zip, inspectors and the date of inspection are kept in VirtualColumnsXML: the texts are matched in it, and a row whose
-- date of inspection falls outside @StartDate..@EndDate (days) is left out; a row without one is kept.
CREATE PROCEDURE [spBackup_InspectionHistory]
    @InspectionName nvarchar(128) = NULL,
    @InspectionAddressCity nvarchar(64) = NULL,
    @InspectionAddressState nvarchar(32) = NULL,
    @InspectionAddressZip nvarchar(16) = NULL,
    @ClientName nvarchar(128) = NULL,
    @Contacts nvarchar(max) = NULL,
    @Inspectors nvarchar(max) = NULL,
    @StartDate datetime = NULL,
    @EndDate datetime = NULL
AS
BEGIN
    SET NOCOUNT ON;
    SELECT [ID], [Inspection_ID], [Name], [ClientName], [Contacts], [VirtualColumnsXML] FROM [InspectionHistory]
    WHERE (@InspectionName IS NULL OR @InspectionName = '' OR [Name] LIKE '%' + @InspectionName + '%')
      AND (@ClientName IS NULL OR @ClientName = '' OR [ClientName] LIKE '%' + @ClientName + '%')
      AND (@Contacts IS NULL OR @Contacts = '' OR [Contacts] LIKE '%' + @Contacts + '%')
      AND (@InspectionAddressCity IS NULL OR @InspectionAddressCity = '' OR CAST([VirtualColumnsXML] AS nvarchar(max)) LIKE '%<field name="addresscity" type="System.String">' + @InspectionAddressCity + '</field>%')
      AND (@InspectionAddressState IS NULL OR @InspectionAddressState = '' OR CAST([VirtualColumnsXML] AS nvarchar(max)) LIKE '%<field name="addressstate" type="System.String">' + @InspectionAddressState + '</field>%')
      AND (@InspectionAddressZip IS NULL OR @InspectionAddressZip = '' OR CAST([VirtualColumnsXML] AS nvarchar(max)) LIKE '%<field name="addresszip" type="System.String">' + @InspectionAddressZip + '</field>%')
      AND (@Inspectors IS NULL OR @Inspectors = '' OR CAST([VirtualColumnsXML] AS nvarchar(max)) LIKE '%<field name="inspectors" type="System.String">%' + @Inspectors + '%</field>%')
      AND (@StartDate IS NULL OR ISNULL(CAST([VirtualColumnsXML].value('(/xml/field[@name="dateofinspection"])[1]', 'datetime') AS date), CAST(@StartDate AS date)) >= CAST(@StartDate AS date))
      AND (@EndDate IS NULL OR ISNULL(CAST([VirtualColumnsXML].value('(/xml/field[@name="dateofinspection"])[1]', 'datetime') AS date), CAST(@EndDate AS date)) <= CAST(@EndDate AS date))
END
GO
-- The ID of the history row with this name and virtual fields, or NULL (TransportDesktop.FindHistoryID).
CREATE PROCEDURE [spInspectionHistory_GetID]
    @ID int OUTPUT,
    @TableName nvarchar(128) = NULL,
    @Name nvarchar(128),
    @VirtualColumnsXML xml = NULL
AS
BEGIN
    SET NOCOUNT ON;
    SET @ID = (SELECT TOP 1 [ID] FROM [InspectionHistory] WHERE [Name] = @Name
        AND ISNULL(CAST([VirtualColumnsXML] AS nvarchar(max)), '') = ISNULL(CAST(@VirtualColumnsXML AS nvarchar(max)), ''))
END
GO
-- 006 ReportSourceDataSet: the selected affiliations, then the certifications text.
CREATE PROCEDURE [spReports_AffiliationsCertificationsReport]
AS
BEGIN
    SET NOCOUNT ON;
    SELECT [ID], [Caption], [Sort], [ImageData], [Selected] FROM [Affiliations] WHERE [Selected] = 1 ORDER BY [Sort], [Caption]
    SELECT [Content] AS [Value] FROM [ApplicationText] WHERE [Name] = 'Certifications'
END
GO

-- Copies the item with its children under @Parent_ID; @NewID returns the copy. @NewName, @Sort and
-- @VirtualColumnsXML replace the source's values when given; the children whose IDs @ExcludedChildIDs lists
-- (comma-separated) are left out.
CREATE PROCEDURE [spLibraryNarratives_Copy]
    @ID int,
    @Parent_ID int,
    @NewID int OUTPUT,
    @NewName nvarchar(256) = NULL,
    @Sort int = NULL,
    @VirtualColumnsXML xml = NULL
AS
BEGIN
    SET NOCOUNT ON;
    IF @Sort IS NULL
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryNarratives] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibraryNarratives] ([Parent_ID], [Summary], [Sort], [VirtualColumnsXML], [NarrativeType], [FullText], [Selected])
    SELECT @Parent_ID, ISNULL(NULLIF(@NewName, ''), [Summary]), @Sort, ISNULL(@VirtualColumnsXML, [VirtualColumnsXML]), [NarrativeType], [FullText], [Selected] FROM [LibraryNarratives] WHERE [ID] = @ID
    SET @NewID = SCOPE_IDENTITY()
    INSERT INTO [LibraryNarrativePictures] ([Parent_ID], [Caption], [Sort], [OriginalImageData], [AnnotationData], [CompositeImageData], [CompositeThumbnailData], [VirtualColumnsXML])
    SELECT @NewID, [Caption], [Sort], [OriginalImageData], [AnnotationData], [CompositeImageData], [CompositeThumbnailData], [VirtualColumnsXML] FROM [LibraryNarrativePictures] WHERE [Parent_ID] = @ID ORDER BY [Sort]
END
GO
-- Copies the item with its children under @Parent_ID; @NewID returns the copy. @NewName, @Sort and
-- @VirtualColumnsXML replace the source's values when given; the children whose IDs @ExcludedChildIDs lists
-- (comma-separated) are left out.
CREATE PROCEDURE [spLibraryComponents_Copy]
    @ID int,
    @Parent_ID int,
    @NewID int OUTPUT,
    @NewName nvarchar(64) = NULL,
    @ExcludedChildIDs nvarchar(max) = NULL,
    @Sort int = NULL,
    @VirtualColumnsXML xml = NULL
AS
BEGIN
    SET NOCOUNT ON;
    IF @Sort IS NULL
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryComponents] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibraryComponents] ([Parent_ID], [Name], [Sort], [VirtualColumnsXML])
    SELECT @Parent_ID, ISNULL(NULLIF(@NewName, ''), [Name]), @Sort, ISNULL(@VirtualColumnsXML, [VirtualColumnsXML]) FROM [LibraryComponents] WHERE [ID] = @ID
    SET @NewID = SCOPE_IDENTITY()
    DECLARE @ChildID int, @ChildSort int, @NewChildID int
    SET @ChildID = (SELECT MIN([ID]) FROM [LibraryNarratives] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%'))
    WHILE @ChildID IS NOT NULL
    BEGIN
        SET @ChildSort = (SELECT [Sort] FROM [LibraryNarratives] WHERE [ID] = @ChildID)
        EXEC [spLibraryNarratives_Copy] @ID = @ChildID, @Parent_ID = @NewID, @NewID = @NewChildID OUTPUT, @Sort = @ChildSort
        SET @ChildID = (SELECT MIN([ID]) FROM [LibraryNarratives] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%') AND [ID] > @ChildID)
    END
END
GO
-- Copies the item with its children under @Parent_ID; @NewID returns the copy. @NewName, @Sort and
-- @VirtualColumnsXML replace the source's values when given; the children whose IDs @ExcludedChildIDs lists
-- (comma-separated) are left out.
CREATE PROCEDURE [spLibraryCategories_Copy]
    @ID int,
    @Parent_ID int,
    @NewID int OUTPUT,
    @NewName nvarchar(64) = NULL,
    @ExcludedChildIDs nvarchar(max) = NULL,
    @Sort int = NULL,
    @VirtualColumnsXML xml = NULL
AS
BEGIN
    SET NOCOUNT ON;
    IF @Sort IS NULL
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryCategories] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibraryCategories] ([Parent_ID], [Name], [Sort], [VirtualColumnsXML])
    SELECT @Parent_ID, ISNULL(NULLIF(@NewName, ''), [Name]), @Sort, ISNULL(@VirtualColumnsXML, [VirtualColumnsXML]) FROM [LibraryCategories] WHERE [ID] = @ID
    SET @NewID = SCOPE_IDENTITY()
    DECLARE @ChildID int, @ChildSort int, @NewChildID int
    SET @ChildID = (SELECT MIN([ID]) FROM [LibraryComponents] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%'))
    WHILE @ChildID IS NOT NULL
    BEGIN
        SET @ChildSort = (SELECT [Sort] FROM [LibraryComponents] WHERE [ID] = @ChildID)
        EXEC [spLibraryComponents_Copy] @ID = @ChildID, @Parent_ID = @NewID, @NewID = @NewChildID OUTPUT, @Sort = @ChildSort
        SET @ChildID = (SELECT MIN([ID]) FROM [LibraryComponents] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%') AND [ID] > @ChildID)
    END
END
GO
-- Copies the item with its children under @Parent_ID; @NewID returns the copy. @NewName, @Sort and
-- @VirtualColumnsXML replace the source's values when given; the children whose IDs @ExcludedChildIDs lists
-- (comma-separated) are left out.
CREATE PROCEDURE [spLibrarySections_Copy]
    @ID int,
    @Parent_ID int,
    @NewID int OUTPUT,
    @NewName nvarchar(64) = NULL,
    @ExcludedChildIDs nvarchar(max) = NULL,
    @Sort int = NULL,
    @VirtualColumnsXML xml = NULL
AS
BEGIN
    SET NOCOUNT ON;
    IF @Sort IS NULL
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibrarySections] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [LibrarySections] ([Parent_ID], [Name], [Sort], [VirtualColumnsXML])
    SELECT @Parent_ID, ISNULL(NULLIF(@NewName, ''), [Name]), @Sort, ISNULL(@VirtualColumnsXML, [VirtualColumnsXML]) FROM [LibrarySections] WHERE [ID] = @ID
    SET @NewID = SCOPE_IDENTITY()
    DECLARE @ChildID int, @ChildSort int, @NewChildID int
    SET @ChildID = (SELECT MIN([ID]) FROM [LibraryCategories] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%'))
    WHILE @ChildID IS NOT NULL
    BEGIN
        SET @ChildSort = (SELECT [Sort] FROM [LibraryCategories] WHERE [ID] = @ChildID)
        EXEC [spLibraryCategories_Copy] @ID = @ChildID, @Parent_ID = @NewID, @NewID = @NewChildID OUTPUT, @Sort = @ChildSort
        SET @ChildID = (SELECT MIN([ID]) FROM [LibraryCategories] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%') AND [ID] > @ChildID)
    END
END
GO
-- Moves the item under another parent (at the end of its new siblings), optionally renamed.
CREATE PROCEDURE [spLibrarySections_Move]
    @ID int,
    @Parent_ID int,
    @NewName nvarchar(64) = NULL
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Sort int
    SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibrarySections] WHERE [Parent_ID] = @Parent_ID)
    UPDATE [LibrarySections] SET [Parent_ID] = @Parent_ID, [Name] = ISNULL(NULLIF(@NewName, ''), [Name]), [Sort] = @Sort
    WHERE [ID] = @ID
END
GO
-- Moves the item under another parent (at the end of its new siblings), optionally renamed.
CREATE PROCEDURE [spLibraryCategories_Move]
    @ID int,
    @Parent_ID int,
    @NewName nvarchar(64) = NULL
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Sort int
    SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryCategories] WHERE [Parent_ID] = @Parent_ID)
    UPDATE [LibraryCategories] SET [Parent_ID] = @Parent_ID, [Name] = ISNULL(NULLIF(@NewName, ''), [Name]), [Sort] = @Sort
    WHERE [ID] = @ID
END
GO
-- Moves the item under another parent (at the end of its new siblings), optionally renamed.
CREATE PROCEDURE [spLibraryComponents_Move]
    @ID int,
    @Parent_ID int,
    @NewName nvarchar(64) = NULL
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Sort int
    SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryComponents] WHERE [Parent_ID] = @Parent_ID)
    UPDATE [LibraryComponents] SET [Parent_ID] = @Parent_ID, [Name] = ISNULL(NULLIF(@NewName, ''), [Name]), [Sort] = @Sort
    WHERE [ID] = @ID
END
GO
-- Moves the item under another parent (at the end of its new siblings), optionally renamed.
CREATE PROCEDURE [spLibraryNarratives_Move]
    @ID int,
    @Parent_ID int,
    @NewName nvarchar(256) = NULL
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Sort int
    SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [LibraryNarratives] WHERE [Parent_ID] = @Parent_ID)
    UPDATE [LibraryNarratives] SET [Parent_ID] = @Parent_ID, [Summary] = ISNULL(NULLIF(@NewName, ''), [Summary]), [Sort] = @Sort
    WHERE [ID] = @ID
END
GO
-- Copies the item with its children under @Parent_ID; @NewID returns the copy. @NewName, @Sort and
-- @VirtualColumnsXML replace the source's values when given; the children whose IDs @ExcludedChildIDs lists
-- (comma-separated) are left out.
CREATE PROCEDURE [spInspectionNarratives_Copy]
    @ID int,
    @Parent_ID int,
    @NewID int OUTPUT,
    @NewName nvarchar(256) = NULL,
    @Sort int = NULL,
    @VirtualColumnsXML xml = NULL
AS
BEGIN
    SET NOCOUNT ON;
    IF @Sort IS NULL
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionNarratives] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionNarratives] ([Parent_ID], [Summary], [Sort], [VirtualColumnsXML], [LibraryItem_ID], [FullText], [NarrativeType], [Selected], [SyncLibrary])
    SELECT @Parent_ID, ISNULL(NULLIF(@NewName, ''), [Summary]), @Sort, ISNULL(@VirtualColumnsXML, [VirtualColumnsXML]), [LibraryItem_ID], [FullText], [NarrativeType], [Selected], [SyncLibrary] FROM [InspectionNarratives] WHERE [ID] = @ID
    SET @NewID = SCOPE_IDENTITY()
    INSERT INTO [InspectionNarrativePictures] ([Parent_ID], [LibraryItem_ID], [Caption], [Sort], [OriginalImageData], [AnnotationData], [CompositeImageData], [CompositeThumbnailData], [SyncLibrary], [VirtualColumnsXML])
    SELECT @NewID, [LibraryItem_ID], [Caption], [Sort], [OriginalImageData], [AnnotationData], [CompositeImageData], [CompositeThumbnailData], [SyncLibrary], [VirtualColumnsXML] FROM [InspectionNarrativePictures] WHERE [Parent_ID] = @ID ORDER BY [Sort]
END
GO
-- Copies the item with its children under @Parent_ID; @NewID returns the copy. @NewName, @Sort and
-- @VirtualColumnsXML replace the source's values when given; the children whose IDs @ExcludedChildIDs lists
-- (comma-separated) are left out.
CREATE PROCEDURE [spInspectionComponents_Copy]
    @ID int,
    @Parent_ID int,
    @NewID int OUTPUT,
    @NewName nvarchar(64) = NULL,
    @ExcludedChildIDs nvarchar(max) = NULL,
    @Sort int = NULL,
    @VirtualColumnsXML xml = NULL,
    @CopyNarratives bit = 1
AS
BEGIN
    SET NOCOUNT ON;
    IF @Sort IS NULL
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionComponents] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionComponents] ([Parent_ID], [Name], [Sort], [VirtualColumnsXML], [LibraryItem_ID], [ItemState], [SyncLibrary])
    SELECT @Parent_ID, ISNULL(NULLIF(@NewName, ''), [Name]), @Sort, ISNULL(@VirtualColumnsXML, [VirtualColumnsXML]), [LibraryItem_ID], [ItemState], [SyncLibrary] FROM [InspectionComponents] WHERE [ID] = @ID
    SET @NewID = SCOPE_IDENTITY()
    IF @CopyNarratives = 0 RETURN
    DECLARE @ChildID int, @ChildSort int, @NewChildID int
    SET @ChildID = (SELECT MIN([ID]) FROM [InspectionNarratives] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%'))
    WHILE @ChildID IS NOT NULL
    BEGIN
        SET @ChildSort = (SELECT [Sort] FROM [InspectionNarratives] WHERE [ID] = @ChildID)
        EXEC [spInspectionNarratives_Copy] @ID = @ChildID, @Parent_ID = @NewID, @NewID = @NewChildID OUTPUT, @Sort = @ChildSort
        SET @ChildID = (SELECT MIN([ID]) FROM [InspectionNarratives] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%') AND [ID] > @ChildID)
    END
END
GO
-- Copies the item with its children under @Parent_ID; @NewID returns the copy. @NewName, @Sort and
-- @VirtualColumnsXML replace the source's values when given; the children whose IDs @ExcludedChildIDs lists
-- (comma-separated) are left out.
CREATE PROCEDURE [spInspectionCategories_Copy]
    @ID int,
    @Parent_ID int,
    @NewID int OUTPUT,
    @NewName nvarchar(64) = NULL,
    @ExcludedChildIDs nvarchar(max) = NULL,
    @Sort int = NULL,
    @VirtualColumnsXML xml = NULL,
    @CopyNarratives bit = 1
AS
BEGIN
    SET NOCOUNT ON;
    IF @Sort IS NULL
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionCategories] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionCategories] ([Parent_ID], [Name], [Sort], [VirtualColumnsXML], [LibraryItem_ID], [ItemState], [SyncLibrary])
    SELECT @Parent_ID, ISNULL(NULLIF(@NewName, ''), [Name]), @Sort, ISNULL(@VirtualColumnsXML, [VirtualColumnsXML]), [LibraryItem_ID], [ItemState], [SyncLibrary] FROM [InspectionCategories] WHERE [ID] = @ID
    SET @NewID = SCOPE_IDENTITY()
    DECLARE @ChildID int, @ChildSort int, @NewChildID int
    SET @ChildID = (SELECT MIN([ID]) FROM [InspectionComponents] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%'))
    WHILE @ChildID IS NOT NULL
    BEGIN
        SET @ChildSort = (SELECT [Sort] FROM [InspectionComponents] WHERE [ID] = @ChildID)
        EXEC [spInspectionComponents_Copy] @ID = @ChildID, @Parent_ID = @NewID, @NewID = @NewChildID OUTPUT, @Sort = @ChildSort, @CopyNarratives = @CopyNarratives
        SET @ChildID = (SELECT MIN([ID]) FROM [InspectionComponents] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%') AND [ID] > @ChildID)
    END
END
GO
-- Copies the item with its children under @Parent_ID; @NewID returns the copy. @NewName, @Sort and
-- @VirtualColumnsXML replace the source's values when given; the children whose IDs @ExcludedChildIDs lists
-- (comma-separated) are left out.
CREATE PROCEDURE [spInspectionSections_Copy]
    @ID int,
    @Parent_ID int,
    @NewID int OUTPUT,
    @NewName nvarchar(64) = NULL,
    @ExcludedChildIDs nvarchar(max) = NULL,
    @Sort int = NULL,
    @VirtualColumnsXML xml = NULL,
    @CopyNarratives bit = 1
AS
BEGIN
    SET NOCOUNT ON;
    IF @Sort IS NULL
        SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionSections] WHERE [Parent_ID] = @Parent_ID)
    INSERT INTO [InspectionSections] ([Parent_ID], [Name], [Sort], [VirtualColumnsXML], [LibraryItem_ID], [ItemState], [SyncLibrary])
    SELECT @Parent_ID, ISNULL(NULLIF(@NewName, ''), [Name]), @Sort, ISNULL(@VirtualColumnsXML, [VirtualColumnsXML]), [LibraryItem_ID], [ItemState], [SyncLibrary] FROM [InspectionSections] WHERE [ID] = @ID
    SET @NewID = SCOPE_IDENTITY()
    DECLARE @ChildID int, @ChildSort int, @NewChildID int
    SET @ChildID = (SELECT MIN([ID]) FROM [InspectionCategories] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%'))
    WHILE @ChildID IS NOT NULL
    BEGIN
        SET @ChildSort = (SELECT [Sort] FROM [InspectionCategories] WHERE [ID] = @ChildID)
        EXEC [spInspectionCategories_Copy] @ID = @ChildID, @Parent_ID = @NewID, @NewID = @NewChildID OUTPUT, @Sort = @ChildSort, @CopyNarratives = @CopyNarratives
        SET @ChildID = (SELECT MIN([ID]) FROM [InspectionCategories] WHERE [Parent_ID] = @ID AND (@ExcludedChildIDs IS NULL OR ',' + REPLACE(@ExcludedChildIDs, ' ', '') + ',' NOT LIKE '%,' + CAST([ID] AS nvarchar(12)) + ',%') AND [ID] > @ChildID)
    END
END
GO
-- Moves the item under another parent (at the end of its new siblings), optionally renamed.
CREATE PROCEDURE [spInspectionSections_Move]
    @ID int,
    @Parent_ID int,
    @NewName nvarchar(64) = NULL,
    @SyncLibrary bit = NULL
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Sort int
    SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionSections] WHERE [Parent_ID] = @Parent_ID)
    UPDATE [InspectionSections] SET [Parent_ID] = @Parent_ID, [Name] = ISNULL(NULLIF(@NewName, ''), [Name]), [Sort] = @Sort, [SyncLibrary] = ISNULL(@SyncLibrary, [SyncLibrary])
    WHERE [ID] = @ID
END
GO
-- Moves the item under another parent (at the end of its new siblings), optionally renamed.
CREATE PROCEDURE [spInspectionCategories_Move]
    @ID int,
    @Parent_ID int,
    @NewName nvarchar(64) = NULL,
    @SyncLibrary bit = NULL
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Sort int
    SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionCategories] WHERE [Parent_ID] = @Parent_ID)
    UPDATE [InspectionCategories] SET [Parent_ID] = @Parent_ID, [Name] = ISNULL(NULLIF(@NewName, ''), [Name]), [Sort] = @Sort, [SyncLibrary] = ISNULL(@SyncLibrary, [SyncLibrary])
    WHERE [ID] = @ID
END
GO
-- Moves the item under another parent (at the end of its new siblings), optionally renamed.
CREATE PROCEDURE [spInspectionComponents_Move]
    @ID int,
    @Parent_ID int,
    @NewName nvarchar(64) = NULL,
    @SyncLibrary bit = NULL
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Sort int
    SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionComponents] WHERE [Parent_ID] = @Parent_ID)
    UPDATE [InspectionComponents] SET [Parent_ID] = @Parent_ID, [Name] = ISNULL(NULLIF(@NewName, ''), [Name]), [Sort] = @Sort, [SyncLibrary] = ISNULL(@SyncLibrary, [SyncLibrary])
    WHERE [ID] = @ID
END
GO
-- Moves the item under another parent (at the end of its new siblings), optionally renamed.
CREATE PROCEDURE [spInspectionNarratives_Move]
    @ID int,
    @Parent_ID int,
    @NewName nvarchar(256) = NULL,
    @SyncLibrary bit = NULL
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Sort int
    SET @Sort = (SELECT ISNULL(MAX([Sort]), 0) + 1 FROM [InspectionNarratives] WHERE [Parent_ID] = @Parent_ID)
    UPDATE [InspectionNarratives] SET [Parent_ID] = @Parent_ID, [Summary] = ISNULL(NULLIF(@NewName, ''), [Summary]), [Sort] = @Sort, [SyncLibrary] = ISNULL(@SyncLibrary, [SyncLibrary])
    WHERE [ID] = @ID
END
GO
-- Fills a new library with the content of @SourceID: sections and all below, documents, general comments and
-- the print options (LibrariesTableAdapter, when a library is created from another).
CREATE PROCEDURE [spLibraries_CopyContent]
    @SourceID int,
    @TargetID int
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [Libraries] SET [PrintOptionsXML] = (SELECT [PrintOptionsXML] FROM [Libraries] WHERE [ID] = @SourceID)
    WHERE [ID] = @TargetID AND [PrintOptionsXML] IS NULL
    DECLARE @ChildID int, @ChildSort int, @NewChildID int
    SET @ChildID = (SELECT MIN([ID]) FROM [LibrarySections] WHERE [Parent_ID] = @SourceID)
    WHILE @ChildID IS NOT NULL
    BEGIN
        SET @ChildSort = (SELECT [Sort] FROM [LibrarySections] WHERE [ID] = @ChildID)
        EXEC [spLibrarySections_Copy] @ID = @ChildID, @Parent_ID = @TargetID, @NewID = @NewChildID OUTPUT, @Sort = @ChildSort
        SET @ChildID = (SELECT MIN([ID]) FROM [LibrarySections] WHERE [Parent_ID] = @SourceID AND [ID] > @ChildID)
    END
    INSERT INTO [LibraryDocuments] ([Parent_ID], [DocumentType_ID], [ContentType_ID], [Name], [Content], [Sort], [VirtualColumnsXML])
    SELECT @TargetID, [DocumentType_ID], [ContentType_ID], [Name], [Content], [Sort], [VirtualColumnsXML] FROM [LibraryDocuments] WHERE [Parent_ID] = @SourceID ORDER BY [Sort]
    INSERT INTO [LibraryGeneralComments] ([Parent_ID], [Sort], [Selected], [Summary], [FullText], [VirtualColumnsXML])
    SELECT @TargetID, [Sort], [Selected], [Summary], [FullText], [VirtualColumnsXML] FROM [LibraryGeneralComments] WHERE [Parent_ID] = @SourceID ORDER BY [Sort]
END
GO
-- Copies an inspection's content into the new inspection @TargetID (CopyInspectionDialog): the library, print
-- options, the flags of the children already taken from the library (spInspection*_LoadFromLibrary), sections,
-- categories and components always, narratives and pictures when @CopyNarrativesAndPictures, documents and general comments; the cover picture and the contacts only with the header (@CopyHeaderInfo).
CREATE PROCEDURE [spInspections_Copy]
    @SourceID int,
    @TargetID int,
    @CopyHeaderInfo bit = 0,
    @CopyNarrativesAndPictures bit = 1
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE [Inspections] SET [Library_ID] = (SELECT [Library_ID] FROM [Inspections] WHERE [ID] = @SourceID),
        [PrintOptionsXML] = (SELECT [PrintOptionsXML] FROM [Inspections] WHERE [ID] = @SourceID),
        [ChildSectionsLoaded] = (SELECT [ChildSectionsLoaded] FROM [Inspections] WHERE [ID] = @SourceID),
        [ChildDocumentsLoaded] = (SELECT [ChildDocumentsLoaded] FROM [Inspections] WHERE [ID] = @SourceID),
        [ChildGeneralCommentsLoaded] = (SELECT [ChildGeneralCommentsLoaded] FROM [Inspections] WHERE [ID] = @SourceID)
    WHERE [ID] = @TargetID
    IF @CopyHeaderInfo = 1
    BEGIN
        UPDATE [Inspections] SET [CoverImageData] = (SELECT [CoverImageData] FROM [Inspections] WHERE [ID] = @SourceID),
            [CoverImageThumbnailData] = (SELECT [CoverImageThumbnailData] FROM [Inspections] WHERE [ID] = @SourceID)
        WHERE [ID] = @TargetID
        INSERT INTO [InspectionContacts] ([Inspection_ID], [ContactType], [Name], [Company], [PhotoData], [IsClientRepresentative], [Sort], [VirtualColumnsXML])
        SELECT @TargetID, [ContactType], [Name], [Company], [PhotoData], [IsClientRepresentative], [Sort], [VirtualColumnsXML] FROM [InspectionContacts] WHERE [Inspection_ID] = @SourceID ORDER BY [Sort]
    END
    DECLARE @ChildID int, @ChildSort int, @NewChildID int
    SET @ChildID = (SELECT MIN([ID]) FROM [InspectionSections] WHERE [Parent_ID] = @SourceID)
    WHILE @ChildID IS NOT NULL
    BEGIN
        SET @ChildSort = (SELECT [Sort] FROM [InspectionSections] WHERE [ID] = @ChildID)
        EXEC [spInspectionSections_Copy] @ID = @ChildID, @Parent_ID = @TargetID, @NewID = @NewChildID OUTPUT, @Sort = @ChildSort, @CopyNarratives = @CopyNarrativesAndPictures
        SET @ChildID = (SELECT MIN([ID]) FROM [InspectionSections] WHERE [Parent_ID] = @SourceID AND [ID] > @ChildID)
    END
    INSERT INTO [InspectionDocuments] ([Parent_ID], [DocumentType_ID], [ContentType_ID], [LibraryItem_ID], [Name], [Content], [Sort], [SyncLibrary], [VirtualColumnsXML])
    SELECT @TargetID, [DocumentType_ID], [ContentType_ID], [LibraryItem_ID], [Name], [Content], [Sort], [SyncLibrary], [VirtualColumnsXML] FROM [InspectionDocuments] WHERE [Parent_ID] = @SourceID ORDER BY [Sort]
    INSERT INTO [InspectionGeneralComments] ([Parent_ID], [LibraryItem_ID], [Sort], [Selected], [Summary], [FullText], [SyncLibrary], [VirtualColumnsXML])
    SELECT @TargetID, [LibraryItem_ID], [Sort], [Selected], [Summary], [FullText], [SyncLibrary], [VirtualColumnsXML] FROM [InspectionGeneralComments] WHERE [Parent_ID] = @SourceID ORDER BY [Sort]
END
GO
-- On the first load of an inspection's sections (InspectionSectionsTableAdapter.GetData), its library's sections
-- and everything below them (categories, components, narratives with their Selected flag, pictures) are copied in,
-- each with its LibraryItem_ID; ChildSectionsLoaded then keeps later loads on the inspection's own rows.
CREATE PROCEDURE [spInspectionSections_LoadFromLibrary]
    @Parent_ID int
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Loaded bit, @Library_ID int
    SET @Loaded = (SELECT [ChildSectionsLoaded] FROM [Inspections] WHERE [ID] = @Parent_ID)
    IF @Loaded = 0
    BEGIN
        SET @Library_ID = (SELECT [Library_ID] FROM [Inspections] WHERE [ID] = @Parent_ID)
        UPDATE [Inspections] SET [ChildSectionsLoaded] = 1 WHERE [ID] = @Parent_ID
        INSERT INTO [InspectionSections] ([Parent_ID], [LibraryItem_ID], [Name], [Sort], [VirtualColumnsXML])
        SELECT @Parent_ID, l.[ID], l.[Name], l.[Sort], l.[VirtualColumnsXML] FROM [LibrarySections] l WHERE l.[Parent_ID] = @Library_ID
        INSERT INTO [InspectionCategories] ([Parent_ID], [LibraryItem_ID], [Name], [Sort], [VirtualColumnsXML])
        SELECT s.[ID], l.[ID], l.[Name], l.[Sort], l.[VirtualColumnsXML] FROM [LibraryCategories] l INNER JOIN [InspectionSections] s ON s.[LibraryItem_ID] = l.[Parent_ID] WHERE s.[Parent_ID] = @Parent_ID
        INSERT INTO [InspectionComponents] ([Parent_ID], [LibraryItem_ID], [Name], [Sort], [VirtualColumnsXML])
        SELECT c.[ID], l.[ID], l.[Name], l.[Sort], l.[VirtualColumnsXML] FROM [LibraryComponents] l INNER JOIN [InspectionCategories] c ON c.[LibraryItem_ID] = l.[Parent_ID] INNER JOIN [InspectionSections] s ON s.[ID] = c.[Parent_ID] WHERE s.[Parent_ID] = @Parent_ID
        INSERT INTO [InspectionNarratives] ([Parent_ID], [LibraryItem_ID], [Summary], [Sort], [FullText], [NarrativeType], [Selected], [VirtualColumnsXML])
        SELECT m.[ID], l.[ID], l.[Summary], l.[Sort], l.[FullText], l.[NarrativeType], l.[Selected], l.[VirtualColumnsXML] FROM [LibraryNarratives] l INNER JOIN [InspectionComponents] m ON m.[LibraryItem_ID] = l.[Parent_ID] INNER JOIN [InspectionCategories] c ON c.[ID] = m.[Parent_ID] INNER JOIN [InspectionSections] s ON s.[ID] = c.[Parent_ID] WHERE s.[Parent_ID] = @Parent_ID
        INSERT INTO [InspectionNarrativePictures] ([Parent_ID], [LibraryItem_ID], [Caption], [Sort], [OriginalImageData], [AnnotationData], [CompositeImageData], [CompositeThumbnailData], [VirtualColumnsXML])
        SELECT n.[ID], l.[ID], l.[Caption], l.[Sort], l.[OriginalImageData], l.[AnnotationData], l.[CompositeImageData], l.[CompositeThumbnailData], l.[VirtualColumnsXML] FROM [LibraryNarrativePictures] l INNER JOIN [InspectionNarratives] n ON n.[LibraryItem_ID] = l.[Parent_ID] INNER JOIN [InspectionComponents] m ON m.[ID] = n.[Parent_ID] INNER JOIN [InspectionCategories] c ON c.[ID] = m.[Parent_ID] INNER JOIN [InspectionSections] s ON s.[ID] = c.[Parent_ID] WHERE s.[Parent_ID] = @Parent_ID
    END
END
GO
-- The same for an inspection's documents (all types) and general comments, on their first load.
CREATE PROCEDURE [spInspectionDocuments_LoadFromLibrary]
    @Parent_ID int
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Loaded bit
    SET @Loaded = (SELECT [ChildDocumentsLoaded] FROM [Inspections] WHERE [ID] = @Parent_ID)
    IF @Loaded = 0
    BEGIN
        UPDATE [Inspections] SET [ChildDocumentsLoaded] = 1 WHERE [ID] = @Parent_ID
        INSERT INTO [InspectionDocuments] ([Parent_ID], [DocumentType_ID], [ContentType_ID], [LibraryItem_ID], [Name], [Content], [Sort], [VirtualColumnsXML])
        SELECT @Parent_ID, l.[DocumentType_ID], l.[ContentType_ID], l.[ID], l.[Name], l.[Content], l.[Sort], l.[VirtualColumnsXML] FROM [LibraryDocuments] l INNER JOIN [Inspections] i ON i.[Library_ID] = l.[Parent_ID] WHERE i.[ID] = @Parent_ID
    END
END
GO
CREATE PROCEDURE [spInspectionGeneralComments_LoadFromLibrary]
    @Parent_ID int
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @Loaded bit
    SET @Loaded = (SELECT [ChildGeneralCommentsLoaded] FROM [Inspections] WHERE [ID] = @Parent_ID)
    IF @Loaded = 0
    BEGIN
        UPDATE [Inspections] SET [ChildGeneralCommentsLoaded] = 1 WHERE [ID] = @Parent_ID
        INSERT INTO [InspectionGeneralComments] ([Parent_ID], [LibraryItem_ID], [Sort], [Selected], [Summary], [FullText], [VirtualColumnsXML])
        SELECT @Parent_ID, l.[ID], l.[Sort], l.[Selected], l.[Summary], l.[FullText], l.[VirtualColumnsXML] FROM [LibraryGeneralComments] l INNER JOIN [Inspections] i ON i.[Library_ID] = l.[Parent_ID] WHERE i.[ID] = @Parent_ID
    END
END
GO
