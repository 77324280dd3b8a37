' Defines the application's database schema as data, and drives creating, upgrading, deleting and
' configuring the database that holds it. Each Generate_ method builds a FieldDefinitionGrid for
' one table or group of tables: column definitions plus raw SQL statements for unique indexes and
' cascading foreign keys. GenerateFieldDefinitionGridList gathers the grids in creation order, and
' GenerateFolderSchemas bundles them per folder with whole-table queries and GUID relations.
' CreateDatabase and UpgradeDatabase start a worker thread that prepares the database, creates
' every table, registers field definitions, builds the folder tree and stores each serialized
' folder schema, reporting progress through OnCreationStatusUpdated. The connection properties
' feed GenerateConnectionString, are copied into the shared DataManagement connection settings
' before the later steps run, and are saved to and loaded from an XML file beside the executable.
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.Data.Factories
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Namespace DranoTro.Components.Data
''' <summary>
''' Inherits Component and is marked ToolboxItem(True), so it can be dropped on a form in the
''' designer; DefaultEvent makes OnCreationStatusUpdated the event the designer wires first. One
''' instance holds one set of connection properties. The create and upgrade workers read those
''' properties and DatabaseManagementMode while they run, and CreateDatabase_Thread writes
''' DatabaseName, so callers should leave them alone until the run reports Complete or Error.
''' </summary>
<Serializable(), DefaultEvent("OnCreationStatusUpdated"), ToolboxItem(True)> Public Class DatabaseManagement
    Inherits Component

#Region "Database Setup"
    ''' <summary>
    ''' Read only by GenerateConnectionString, and only when DatabaseType is SqlServer with the
    ''' SqlServer provider. WindowsAuthentication emits Trusted_Connection=True and leaves
    ''' DatabaseUsername and DatabasePassword out of the string. DatabaseAuthentication puts both
    ''' into it with Data Source and Initial Catalog keywords. Every other type and provider pairing
    ''' ignores this value.
    ''' </summary>
    Public Enum AuthenticationType As Integer
        WindowsAuthentication = 0
        DatabaseAuthentication = 1
    End Enum
    ''' <summary>
    ''' CreateDatabase sets Create and UpgradeDatabase sets UpgradeDatabaseStructure before starting
    ''' their worker. CreateDatabase_Tables passes the value to Database_CreateTable for every grid
    ''' and uses it to pick the status text at 70 percent. RestoreTemplateDatabaseStructure loads
    ''' the XML template only in Create mode, so an upgrade keeps existing data and skips that
    ''' restore.
    ''' </summary>
    Public Enum ManagementMode As Integer
        Create = 0
        Manage = 1
        UpgradeDatabaseStructure = 2
    End Enum
    ''' <summary>
    ''' Creating accompanies each progress step. Complete is raised once, at 100, after every folder
    ''' schema is saved. DatabaseExists is raised whenever the server CREATE DATABASE command
    ''' throws, and the run then continues against dranotro. Error always carries 100, but an Error
    ''' from RestoreTemplateDatabaseStructure does not stop the run, so a listener can see Error and
    ''' later Complete in the same run.
    ''' </summary>
    Public Enum CreationStatus As Integer
        Creating = 0
        Complete = 1
        DatabaseExists = 2
        [Error] = 3
        UpgradeNodes = 4
    End Enum
    ''' <summary>
    ''' Raised on whichever thread runs the step. For CreateDatabase and UpgradeDatabase that is the
    ''' worker thread; for DeleteDatabase and direct calls to the public helpers it is the caller's
    ''' thread. A Windows Forms handler that updates controls must therefore marshal to the UI
    ''' thread itself. PercentComplete stays between 0 and 100 but does not only rise: the run
    ''' reports 91 before 75.
    ''' </summary>
    Public Event OnCreationStatusUpdated(ByVal CreationStatus As DatabaseManagement.CreationStatus, ByVal StatusMessage As String, ByVal PercentComplete As Integer)
    Private varDatabasePath As String
    ''' <summary>
    ''' Holds the worker started by CreateDatabase or UpgradeDatabase so that CancelOperations can
    ''' reach it. XmlIgnore keeps it out of XML serialization of this component. It is replaced by
    ''' each new run and cleared only by CancelOperations, not when the worker finishes by itself.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property CurrentThread As Threading.Thread
    ''' <summary>
    ''' Thread.Abort raises ThreadAbortException inside the worker. The worker's Catch ex As
    ''' Exception blocks catch it, and the runtime rethrows it at the end of each such block, so
    ''' listeners may receive an Error status for the interrupted step before the thread dies. Work
    ''' already done stays in place: a created server database, a copied Access file, tables already
    ''' created or folders already saved.
    ''' </summary>
    Public Sub CancelOperations()
        If Not CurrentThread Is Nothing Then
            CurrentThread.Abort()
            CurrentThread = Nothing
        End If
    End Sub
#End Region

#Region " Database Table Definitions "
    ''' <summary>
    ''' Builds the knowledge_base grid with the long AddNewDefinition form. That form also tags each
    ''' entry with TheObjectType.KnowledgeBase and with one FieldDefinitionQueryPolicy instance that
    ''' every entry of the grid shares. Entries whose column name is the name of another table
    ''' (knowledge_base_faqs, knowledge_base_fields_data, knowledge_base_attachments, related_items)
    ''' pass False as the last argument, as the child-table entries of the other primary grids do.
    ''' The statements in FieldParameters name columns and tables literally, so renaming a column
    ''' here means editing them too.
    ''' </summary>
    Public Function Generate_KnowledgeBase_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy

        ' In every primary grid, Identifier is the only entry passing True as the seventh
        ' argument, and it gets its own unique index below.
        FieldDefinitionGrid.AddNewDefinition("Identifier", "Identifier", FieldDataType.Number, TheObjectType.KnowledgeBase, "knowledge_base", 65, True, FQP, True)
        ' Identifier_GUID is 36 characters, the length of a GUID in hyphenated text form. Every
        ' child table of knowledge_base references this column in its foreign key, which relies on
        ' the unique index knowledge_base_table_guid added below.
        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TheObjectType.KnowledgeBase, "knowledge_base", 36, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Article Title", "Knowledge_Base_Title", FieldDataType.Text, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Category", "Knowledge_Base_Category", FieldDataType.List, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Keywords", "Knowledge_Base_Keywords", FieldDataType.Text, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Description", "Knowledge_Base_Description", FieldDataType.Memo, TheObjectType.KnowledgeBase, "knowledge_base", 3500, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Resolution", "Knowledge_Base_Resolution", FieldDataType.Memo, TheObjectType.KnowledgeBase, "knowledge_base", 3500, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Published By", "Knowledge_Base_PublishedBy", FieldDataType.UserLookup, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Published", "Knowledge_Base_PublishDate", FieldDataType.DateTime, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("FAQs", "knowledge_base_faqs", FieldDataType.Text, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("User Defined Fields", "knowledge_base_fields_data", FieldDataType.Text, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Attachments", "knowledge_base_attachments", FieldDataType.Attachment, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Related or Linked Items", "related_items", FieldDataType.Text, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Object_DateCreated", FieldDataType.DateTime, TheObjectType.KnowledgeBase, "knowledge_base", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Modified", "Object_DateModified", FieldDataType.DateTime, TheObjectType.KnowledgeBase, "knowledge_base", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Activity Log", "Activity_Log", FieldDataType.Memo, TheObjectType.KnowledgeBase, "knowledge_base", 0, False, FQP, True)
        ' Path names the folder that holds the article. The third statement below binds it to
        ' folders(Path) with ON DELETE CASCADE and ON UPDATE CASCADE: deleting a folder row
        ' deletes the articles whose Path matches it exactly, and changing a folder's Path
        ' rewrites theirs. The folders table must already exist when that statement runs.
        FieldDefinitionGrid.AddNewDefinition("Path", "Path", FieldDataType.Text, TheObjectType.KnowledgeBase, "knowledge_base", 255, False, FQP, True)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX knowledge_base_table_identifier ON knowledge_base (Identifier)")
        ' The two indexes are named after their table, following the pattern
        ' tablename_table_identifier and tablename_table_guid used by every primary grid. The GUID
        ' index is the one the child tables' foreign keys point at.
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX knowledge_base_table_guid ON knowledge_base (Identifier_GUID)")
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE knowledge_base ADD CONSTRAINT knowledge_base_path FOREIGN KEY (Path) REFERENCES folders(Path) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Child table of knowledge_base, built with the short AddNewDefinition form that takes only
    ''' display name, column, type, table and size. Each row links to its article through
    ''' Identifier_GUID. The cascading key deletes an article's FAQs with the article and follows a
    ''' change of its GUID, which is also why knowledge_base is created before this grid.
    ''' </summary>
    Public Function Generate_KnowledgeBase_FAQs_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "knowledge_base_faqs", 36)
        FieldDefinitionGrid.AddNewDefinition("Question", "FAQ_Question", FieldDataType.Text, "knowledge_base_faqs", 255)
        FieldDefinitionGrid.AddNewDefinition("Answer", "FAQ_Answer", FieldDataType.Memo, "knowledge_base_faqs", 3500)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE knowledge_base_faqs ADD CONSTRAINT knowledge_base_faqs_guid FOREIGN KEY (Identifier_GUID) REFERENCES knowledge_base(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Two columns: a Field_Reference_Name text key and a Field_Data memo. There is no index or
    ''' foreign key, so nothing in the schema stops two rows from sharing a reference name. The same
    ''' shape is repeated for work_orders, users, assets, companies and bulletins, differing only in
    ''' table name and, for users, the Field_Data size.
    ''' </summary>
    Public Function Generate_KnowledgeBase_FieldDefinitions() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "knowledge_base_fields_definitions", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Data", "Field_Data", FieldDataType.Memo, "knowledge_base_fields_definitions", 0)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Values are stored as rows of owner GUID, Field_Reference_Name and Field_Value, so one
    ''' article can hold any number of values without adding columns to knowledge_base. Field_Value
    ''' is plain Text of 255 whatever the field's kind. Deleting the article cascades to its values.
    ''' </summary>
    Public Function Generate_KnowledgeBase_UserDefinedFields_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "knowledge_base_fields_data", 36)
        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "knowledge_base_fields_data", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Value", "Field_Value", FieldDataType.Text, "knowledge_base_fields_data", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE knowledge_base_fields_data ADD CONSTRAINT knowledge_base_fields_data_constraint FOREIGN KEY (Identifier_GUID) REFERENCES knowledge_base(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")


        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Follows the primary grid layout: Identifier and Identifier_GUID first; then the object's own
    ''' columns; then Object_DateCreated, Object_DateModified, Activity_Log and Path, which every
    ''' primary table with a folder carries; then entries naming companies_fields_data,
    ''' companies_attachments and related_items. Company_Type also passes False as the last argument
    ''' even though it is not a table name, so that flag does not single out child-table entries
    ''' alone.
    ''' </summary>
    Public Function Generate_Companies_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy
        FieldDefinitionGrid.AddNewDefinition("Identifier", "Identifier", FieldDataType.Number, TheObjectType.Company, "companies", 65, True, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TheObjectType.Company, "companies", 36, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Company Name", "Company_Name", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Is Client", "Company_IsClient", FieldDataType.Boolean, TheObjectType.Company, "companies", 5, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Is Vendor", "Company_IsVendor", FieldDataType.Boolean, TheObjectType.Company, "companies", 5, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Is Manufacturer", "Company_IsManufacturer", FieldDataType.Boolean, TheObjectType.Company, "companies", 5, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Type", "Company_Type", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Phone 1", "Company_Phone1", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Fax", "Company_Fax", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Street 1", "Company_Street1", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Street 2", "Company_Street2", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("City", "Company_City", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("State", "Company_State", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Zip/Postal Code", "Company_Zip", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Country", "Company_Country", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Notes", "Company_Notes", FieldDataType.Memo, TheObjectType.Company, "companies", 3500, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Object_DateCreated", FieldDataType.DateTime, TheObjectType.Company, "companies", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Modified", "Object_DateModified", FieldDataType.DateTime, TheObjectType.Company, "companies", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Activity Log", "Activity_Log", FieldDataType.Memo, TheObjectType.Company, "companies", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Path", "Path", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("User Defined Fields", "companies_fields_data", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Attachments", "companies_attachments", FieldDataType.Attachment, TheObjectType.Company, "companies", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Related or Linked Items", "related_items", FieldDataType.Text, TheObjectType.Company, "companies", 255, False, FQP, False)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX companies_table_identifier ON companies (Identifier)")
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX companies_table_guid ON companies (Identifier_GUID)")
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE companies ADD CONSTRAINT companies_path FOREIGN KEY (Path) REFERENCES folders(Path) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Companies' user-defined field definitions, laid out exactly like the knowledge base version,
    ''' with no index or foreign key.
    ''' </summary>
    Public Function Generate_Companies_FieldDefinitions() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "companies_fields_definitions", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Data", "Field_Data", FieldDataType.Memo, "companies_fields_definitions", 0)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Per-company field values keyed by Identifier_GUID. The foreign key to
    ''' companies(Identifier_GUID) needs companies to be created first, which
    ''' GenerateFieldDefinitionGridList ensures.
    ''' </summary>
    Public Function Generate_Companies_UserDefinedFields_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "companies_fields_data", 36)
        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "companies_fields_data", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Value", "Field_Value", FieldDataType.Text, "companies_fields_data", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE companies_fields_data ADD CONSTRAINT companies_fields_data_constraint FOREIGN KEY (Identifier_GUID) REFERENCES companies(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Largest primary grid. Path here uses FieldDataType.FolderLookup, while the other primary
    ''' grids declare it as Text. The entries work_orders_technicians, work_orders_assets,
    ''' work_orders_notes, work_orders_fields_data, work_orders_attachments, related_items and
    ''' work_orders_correspondence each name a separate table built by its own Generate_ method and
    ''' added right after this grid in GenerateFieldDefinitionGridList.
    ''' </summary>
    Public Function Generate_WorkOrders_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy
        FieldDefinitionGrid.AddNewDefinition("Identifier", "Identifier", FieldDataType.Number, TheObjectType.WorkOrder, "work_orders", 65, True, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TheObjectType.WorkOrder, "work_orders", 36, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Summary", "Work_Order_Summary", FieldDataType.Text, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Company", "Work_Order_Company", FieldDataType.CompanyLookup, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Department", "Work_Order_Department", FieldDataType.List, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Location", "Work_Order_Location", FieldDataType.List, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Category", "Work_Order_Category", FieldDataType.List, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Priority", "Work_Order_Priority", FieldDataType.List, TheObjectType.WorkOrder, "work_orders", 36, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Status", "Work_Order_Status", FieldDataType.List, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Support Representative", "Work_Order_Support_Representative", FieldDataType.UserLookup, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Requester", "Work_Order_Requester", FieldDataType.UserLookup, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        ' The three work order dates are DateTime entries sized 20, while the shared
        ' Object_DateCreated and Object_DateModified entries pass 0. The size is passed through
        ' unchanged whatever the data type.
        FieldDefinitionGrid.AddNewDefinition("Date Assigned", "Work_Order_DateAssigned", FieldDataType.DateTime, TheObjectType.WorkOrder, "work_orders", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Due", "Work_Order_DateDue", FieldDataType.DateTime, TheObjectType.WorkOrder, "work_orders", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Completed", "Work_Order_DateCompleted", FieldDataType.DateTime, TheObjectType.WorkOrder, "work_orders", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Description", "Work_Order_Description", FieldDataType.Memo, TheObjectType.WorkOrder, "work_orders", 3500, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Resolution", "Work_Order_Resolution", FieldDataType.Memo, TheObjectType.WorkOrder, "work_orders", 3500, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Created By", "Work_Order_CreatedBy", FieldDataType.UserLookup, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Hours", "Work_Order_Hours", FieldDataType.Number, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Charge", "Work_Order_Charge", FieldDataType.Currency, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Approved", "Work_Order_Approved", FieldDataType.Boolean, TheObjectType.WorkOrder, "work_orders", 15, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Object_DateCreated", FieldDataType.DateTime, TheObjectType.WorkOrder, "work_orders", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Modified", "Object_DateModified", FieldDataType.DateTime, TheObjectType.WorkOrder, "work_orders", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Activity Log", "Activity_Log", FieldDataType.Memo, TheObjectType.WorkOrder, "work_orders", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Path", "Path", FieldDataType.FolderLookup, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Technician(s)", "work_orders_technicians", FieldDataType.UserLookup, TheObjectType.WorkOrder, "work_orders", 0, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Asset(s)", "work_orders_assets", FieldDataType.AssetLookup, TheObjectType.WorkOrder, "work_orders", 0, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Note(s)", "work_orders_notes", FieldDataType.Text, TheObjectType.WorkOrder, "work_orders", 0, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("User Defined Fields", "work_orders_fields_data", FieldDataType.Text, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Attachments", "work_orders_attachments", FieldDataType.Attachment, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Related or Linked Items", "related_items", FieldDataType.Text, TheObjectType.WorkOrder, "work_orders", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Correspondence", "work_orders_correspondence", FieldDataType.Correspondence, TheObjectType.WorkOrder, "work_orders", 0, False, FQP, False)
        ' Display name and column name differ here. Code that reads or writes this value must use
        ' the column name Work_Order_Bold, not Highlight Color.
        FieldDefinitionGrid.AddNewDefinition("Highlight Color", "Work_Order_Bold", FieldDataType.Text, TheObjectType.WorkOrder, "work_orders", 25, False, FQP, True)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX work_orders_table_identifier ON work_orders (Identifier)")
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX work_orders_table_guid ON work_orders (Identifier_GUID)")
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE work_orders ADD CONSTRAINT work_orders_path FOREIGN KEY (Path) REFERENCES folders(Path) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Time entries for a work order, keyed by its GUID. Start and end times are Text of 65 and
    ''' Item_Hours a separate Number, so nothing in the schema keeps the three consistent.
    ''' Item_Technician and Item_Requester are plain text, not keys into users.
    ''' </summary>
    Public Function Generate_WorkOrders_Notes_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "work_orders_notes", 36)
        FieldDefinitionGrid.AddNewDefinition("Start Time", "Item_Time1", FieldDataType.Text, "work_orders_notes", 65)
        FieldDefinitionGrid.AddNewDefinition("End Time", "Item_Time2", FieldDataType.Text, "work_orders_notes", 65)
        FieldDefinitionGrid.AddNewDefinition("Hours", "Item_Hours", FieldDataType.Number, "work_orders_notes", 0)
        FieldDefinitionGrid.AddNewDefinition("Technician", "Item_Technician", FieldDataType.Text, "work_orders_notes", 65)
        FieldDefinitionGrid.AddNewDefinition("Date", "Item_Date", FieldDataType.DateTime, "work_orders_notes", 7000)
        FieldDefinitionGrid.AddNewDefinition("Task", "Item_Task", FieldDataType.Text, "work_orders_notes", 255)
        FieldDefinitionGrid.AddNewDefinition("Details", "Item_Details", FieldDataType.Memo, "work_orders_notes", 4000)
        FieldDefinitionGrid.AddNewDefinition("Requester", "Item_Requester", FieldDataType.Text, "work_orders_notes", 65)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE work_orders_notes ADD CONSTRAINT work_orders_notes_guid FOREIGN KEY (Identifier_GUID) REFERENCES work_orders (Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Links work orders to assets by copying the asset's name and numeric Identifier. Only the
    ''' work order side has a foreign key. Deleting a work order removes its links, but deleting or
    ''' renaming an asset leaves these rows and their copied name unchanged.
    ''' </summary>
    Public Function Generate_WorkOrders_Assets_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "work_orders_assets", 36)
        FieldDefinitionGrid.AddNewDefinition("Asset Name", "Asset_Name", FieldDataType.Text, "work_orders_assets", 65)
        FieldDefinitionGrid.AddNewDefinition("Asset Identifier", "Asset_Identifier", FieldDataType.Number, "work_orders_assets", 0)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE work_orders_assets ADD CONSTRAINT work_orders_assets_guid FOREIGN KEY (Identifier_GUID) REFERENCES work_orders (Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' One row per technician on a work order, holding a name in Work_Order_Technician. There is no
    ''' key into users, so renaming a user does not touch these rows.
    ''' </summary>
    Public Function Generate_WorkOrders_Technicians_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid


        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "work_orders_technicians", 36)
        FieldDefinitionGrid.AddNewDefinition("Technician", "Work_Order_Technician", FieldDataType.Text, "work_orders_technicians", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE work_orders_technicians ADD CONSTRAINT work_orders_technicians_guid FOREIGN KEY (Identifier_GUID) REFERENCES work_orders (Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Used for the work order, user, asset, company and knowledge base correspondence tables. Both
    ''' names go into the constraint text as given: users_correspondence with users yields ALTER
    ''' TABLE users_correspondence ADD CONSTRAINT users_correspondence_constraint FOREIGN KEY
    ''' (Identifier_GUID) REFERENCES users (Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE.
    ''' Deriving the constraint name from TableName gives each table its own. ParentTableName must
    ''' be the exact parent table, already created.
    ''' </summary>
    Public Function Generate_Correspondence_Table(ByVal TableName As String, ParentTableName As String) As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid


        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TableName, 36)
        FieldDefinitionGrid.AddNewDefinition("Subject", "Correspondence_Subject", FieldDataType.Text, TableName, 255)
        FieldDefinitionGrid.AddNewDefinition("Body", "Correspondence_Body", FieldDataType.Memo, TableName, 4000)
        FieldDefinitionGrid.AddNewDefinition("Date", "Correspondence_Date", FieldDataType.DateTime, TableName, 7000)
        FieldDefinitionGrid.AddNewDefinition("From", "Correspondence_From", FieldDataType.Text, TableName, 255)
        FieldDefinitionGrid.AddNewDefinition("To", "Correspondence_To", FieldDataType.Text, TableName, 255)
        ' Correspondence_Sent is a Boolean sized 15, the same size as Work_Order_Approved.
        FieldDefinitionGrid.AddNewDefinition("Sent", "Correspondence_Sent", FieldDataType.Boolean, TableName, 15)
        FieldDefinitionGrid.AddNewDefinition("Unique ID", "Correspondence_UniqueId", FieldDataType.Text, TableName, 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE " + TableName + " ADD CONSTRAINT " + TableName + "_constraint FOREIGN KEY (Identifier_GUID) REFERENCES " + ParentTableName + " (Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Work order field definitions, laid out like the other FieldDefinitions grids.
    ''' </summary>
    Public Function Generate_WorkOrders_FieldDefinitions() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "work_orders_fields_definitions", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Data", "Field_Data", FieldDataType.Memo, "work_orders_fields_definitions", 0)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Per-work-order field values, cascaded from work_orders through Identifier_GUID.
    ''' </summary>
    Public Function Generate_WorkOrders_UserDefinedFields_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "work_orders_fields_data", 36)
        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "work_orders_fields_data", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Value", "Field_Value", FieldDataType.Text, "work_orders_fields_data", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE work_orders_fields_data ADD CONSTRAINT work_orders_fields_data_constraint FOREIGN KEY (Identifier_GUID) REFERENCES work_orders(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Users grid. Only Identifier and Identifier_GUID receive unique indexes, so User_Name
    ''' uniqueness is not enforced by the schema. User_Type is a Number sized 20. User_HourlyRate is
    ''' Text of 20, so any arithmetic on it needs conversion by the reader. The users_notes,
    ''' users_fields_data, users_attachments and related_items entries name separate tables.
    ''' </summary>
    Public Function Generate_Users_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy

        FieldDefinitionGrid.AddNewDefinition("Identifier", "Identifier", FieldDataType.Number, TheObjectType.User, "users", 65, True, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TheObjectType.User, "users", 36, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Username", "User_Name", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Password", "User_Password", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Security Restrictions", "User_SecurityRestrictions", FieldDataType.Memo, TheObjectType.User, "users", 500, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Type", "User_Type", FieldDataType.Number, TheObjectType.User, "users", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Last Name", "User_LastName", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("First Name", "User_FirstName", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Full Name", "User_FullName", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Email", "User_Email", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Phone", "User_Phone", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Department", "User_Department", FieldDataType.List, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Location", "User_Location", FieldDataType.List, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Company", "User_Company", FieldDataType.CompanyLookup, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Comments", "User_Comments", FieldDataType.Memo, TheObjectType.User, "users", 6500, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Hourly Rate", "User_HourlyRate", FieldDataType.Text, TheObjectType.User, "users", 20, False, FQP, True)
        ' A Boolean sized 5, like the company flags. The column name is
        ' User_AuthenticateActiveDirectory, not the long display name.
        FieldDefinitionGrid.AddNewDefinition("Authenticate Against Active Directory", "User_AuthenticateActiveDirectory", FieldDataType.Boolean, TheObjectType.User, "users", 5, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Object_DateCreated", FieldDataType.DateTime, TheObjectType.User, "users", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Modified", "Object_DateModified", FieldDataType.DateTime, TheObjectType.User, "users", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Activity Log", "Activity_Log", FieldDataType.Memo, TheObjectType.User, "users", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Path", "Path", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("User Notes", "users_notes", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("User Defined Fields", "users_fields_data", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Attachments", "users_attachments", FieldDataType.Attachment, TheObjectType.User, "users", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Related or Linked Items", "related_items", FieldDataType.Text, TheObjectType.User, "users", 255, False, FQP, False)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX users_table_identifier ON users (Identifier)")
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX users_table_guid ON users (Identifier_GUID)")
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE users ADD CONSTRAINT users_path FOREIGN KEY (Path) REFERENCES folders(Path) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Notes attached to a user: a Note_Name summary, a Note_Date and a Note_Details memo. The
    ''' cascading key deletes them with the user.
    ''' </summary>
    Public Function Generate_Users_Notes_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "users_notes", 36)
        FieldDefinitionGrid.AddNewDefinition("Summary", "Note_Name", FieldDataType.Text, "users_notes", 255)
        FieldDefinitionGrid.AddNewDefinition("Date", "Note_Date", FieldDataType.DateTime, "users_notes", 20)
        FieldDefinitionGrid.AddNewDefinition("Details", "Note_Details", FieldDataType.Memo, "users_notes", 7000)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE users_notes ADD CONSTRAINT users_notes_guid FOREIGN KEY (Identifier_GUID) REFERENCES users(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")
        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Same two columns as the other FieldDefinitions grids, except that Field_Data is sized 500
    ''' here where the others pass 0.
    ''' </summary>
    Public Function Generate_Users_FieldDefinitions() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "users_fields_definitions", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Data", "Field_Data", FieldDataType.Memo, "users_fields_definitions", 500)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Per-user field values keyed by Identifier_GUID and cascaded from users.
    ''' </summary>
    Public Function Generate_Users_UserDefinedFields_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "users_fields_data", 36)
        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "users_fields_data", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Value", "Field_Value", FieldDataType.Text, "users_fields_data", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE users_fields_data ADD CONSTRAINT users_fields_data_constraint FOREIGN KEY (Identifier_GUID) REFERENCES users(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Asset grid. Beyond the identity, date, log and folder columns, most inventory details are
    ''' Text, including memory and page file figures sized 20, so numeric comparisons on them need
    ''' conversion by the reader. Asset_Cost is Currency, Asset_Product a ProductLookup, and
    ''' Asset_Vendor and Asset_Manufacturer CompanyLookup entries. Multi-valued hardware data goes
    ''' to five child tables: logical drives, processors, printers, adapters and installed software.
    ''' </summary>
    Public Function Generate_Assets_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy

        FieldDefinitionGrid.AddNewDefinition("Identifier", "Identifier", FieldDataType.Number, TheObjectType.Asset, "assets", 65, True, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TheObjectType.Asset, "assets", 36, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Asset Name", "Asset_Name", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Product", "Asset_Product", FieldDataType.ProductLookup, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Vendor", "Asset_Vendor", FieldDataType.CompanyLookup, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Manufacturer", "Asset_Manufacturer", FieldDataType.CompanyLookup, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Serial No.", "Asset_SerialNo", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Barcode", "Asset_BarCode", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Cost", "Asset_Cost", FieldDataType.Currency, TheObjectType.Asset, "assets", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Allocated To", "Asset_AllocatedTo", FieldDataType.UserLookup, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Allocation Type", "Asset_AllocatedType", FieldDataType.Text, TheObjectType.Asset, "assets", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Acquired", "Asset_DateAcquired", FieldDataType.DateTime, TheObjectType.Asset, "assets", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Comments", "Asset_Comments", FieldDataType.Memo, TheObjectType.Asset, "assets", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Part No.", "Asset_PartNo", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Support", "Asset_Support", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Warranty", "Asset_Warranty", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Primary Owner", "Asset_PrimaryOwner", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Contact Information", "Asset_PrimaryOwnerContactInformation", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Computer Name", "Asset_ComputerName", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Domain", "Asset_Domain", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Monitor", "Asset_Monitor", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Model", "Asset_Model", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Type", "Asset_Type", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Bios", "Asset_Bios", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Computer Manufacturer", "Asset_ComputerManufacturer", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Physical Memory Total", "Asset_PhysicalMemoryTotal", FieldDataType.Text, TheObjectType.Asset, "assets", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Physical Memory Free", "Asset_PhysicalMemoryFree", FieldDataType.Text, TheObjectType.Asset, "assets", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Virtual Memory Total", "Asset_VirtualMemoryTotal", FieldDataType.Text, TheObjectType.Asset, "assets", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Virtual Memory Free", "Asset_VirtualMemoryFree", FieldDataType.Text, TheObjectType.Asset, "assets", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Page File Size", "Asset_PageFileSize", FieldDataType.Text, TheObjectType.Asset, "assets", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Video Card", "Asset_VideoCardName", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Video Card Memory", "Asset_VideoCardMemory", FieldDataType.Text, TheObjectType.Asset, "assets", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Video Card Processor", "Asset_VideoCardProcessor", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Mouse", "Asset_Mouse", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Keyboard", "Asset_Keyboard", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Operating System", "Asset_OperatingSystemName", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("OS Version", "Asset_OperatingSystemVersion", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("OS Manufacturer", "Asset_OperatingSystemManufacturer", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("OS Windows Directory", "Asset_OperatingSystemWindowsDirectory", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("OS Locale", "Asset_OperatingSystemLocale", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Sound Device", "Asset_SoundDevice", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Host", "Asset_Host", FieldDataType.Text, TheObjectType.Asset, "assets", 65, False, FQP, True)
        ' Keep Updated is Text of 5, not Boolean, so readers compare its text form.
        FieldDefinitionGrid.AddNewDefinition("Keep Updated", "Asset_KeepUpToDate", FieldDataType.Text, TheObjectType.Asset, "assets", 5, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Object_DateCreated", FieldDataType.DateTime, TheObjectType.Asset, "assets", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Modified", "Object_DateModified", FieldDataType.DateTime, TheObjectType.Asset, "assets", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Activity Log", "Activity_Log", FieldDataType.Memo, TheObjectType.Asset, "assets", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Path", "Path", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Logical Drive(s)", "assets_logical_drives", FieldDataType.Text, TheObjectType.Asset, "assets", 0, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Processor(s)", "assets_processors", FieldDataType.Text, TheObjectType.Asset, "assets", 0, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Printer(s)", "assets_printers", FieldDataType.Text, TheObjectType.Asset, "assets", 0, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Adapter(s)", "assets_adapters", FieldDataType.Text, TheObjectType.Asset, "assets", 0, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Installed Software", "assets_software", FieldDataType.Text, TheObjectType.Asset, "assets", 0, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("User Defined Fields", "assets_fields_data", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Attachments", "assets_attachments", FieldDataType.Attachment, TheObjectType.Asset, "assets", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Related or Linked Items", "related_items", FieldDataType.Text, TheObjectType.Asset, "assets", 255, False, FQP, False)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX assets_table_identifier ON assets (Identifier)")
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX assets_table_guid ON assets (Identifier_GUID)")
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE assets ADD CONSTRAINT assets_path FOREIGN KEY (Path) REFERENCES folders(Path) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' One row per logical drive of an asset. Size, free space, file system and drive type are all
    ''' Text of 20. Rows are removed with their asset through the cascading key.
    ''' </summary>
    Public Function Generate_Assets_LogicalDrives_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "assets_logical_drives", 36)
        FieldDefinitionGrid.AddNewDefinition("Name", "LogicalDrive_Name", FieldDataType.Text, "assets_logical_drives", 255)
        FieldDefinitionGrid.AddNewDefinition("Size", "LogicalDrive_Size", FieldDataType.Text, "assets_logical_drives", 20)
        FieldDefinitionGrid.AddNewDefinition("Free Space", "LogicalDrive_FreeSpace", FieldDataType.Text, "assets_logical_drives", 20)
        FieldDefinitionGrid.AddNewDefinition("File System", "LogicalDrive_FileSystem", FieldDataType.Text, "assets_logical_drives", 20)
        FieldDefinitionGrid.AddNewDefinition("Drive Type", "LogicalDrive_DriveType", FieldDataType.Text, "assets_logical_drives", 20)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE assets_logical_drives ADD CONSTRAINT assets_logical_drives_guid FOREIGN KEY (Identifier_GUID) REFERENCES assets(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")


        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' One row per processor of an asset, with name, speed and architecture as Text of 255. The
    ''' rows are cascaded from assets.
    ''' </summary>
    Public Function Generate_Assets_Processors_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "assets_processors", 36)
        FieldDefinitionGrid.AddNewDefinition("Name", "Processor_Name", FieldDataType.Text, "assets_processors", 255)
        FieldDefinitionGrid.AddNewDefinition("Speed", "Processor_Speed", FieldDataType.Text, "assets_processors", 255)
        FieldDefinitionGrid.AddNewDefinition("Architecture", "Processor_Architecture", FieldDataType.Text, "assets_processors", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE assets_processors ADD CONSTRAINT assets_processors_guid FOREIGN KEY (Identifier_GUID) REFERENCES assets(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Printers seen on an asset. Printer_IsDefault is Text of 5 rather than Boolean, and
    ''' Printer_Port is Text of 20.
    ''' </summary>
    Public Function Generate_Assets_Printers_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "assets_printers", 36)
        FieldDefinitionGrid.AddNewDefinition("Name", "Printer_Name", FieldDataType.Text, "assets_printers", 255)
        FieldDefinitionGrid.AddNewDefinition("Port", "Printer_Port", FieldDataType.Text, "assets_printers", 20)
        FieldDefinitionGrid.AddNewDefinition("Is Default", "Printer_IsDefault", FieldDataType.Text, "assets_printers", 5)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE assets_printers ADD CONSTRAINT assets_printers_guid FOREIGN KEY (Identifier_GUID) REFERENCES assets(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Network adapters of an asset. IP and MAC addresses are stored as Text of 255, one row per
    ''' adapter, cascaded from assets.
    ''' </summary>
    Public Function Generate_Assets_Adapters_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "assets_adapters", 36)
        FieldDefinitionGrid.AddNewDefinition("Name", "Adapter_Name", FieldDataType.Text, "assets_adapters", 255)
        FieldDefinitionGrid.AddNewDefinition("IP Address", "Adapter_IpAddress", FieldDataType.Text, "assets_adapters", 255)
        FieldDefinitionGrid.AddNewDefinition("MAC Address", "Adapter_MacAddress", FieldDataType.Text, "assets_adapters", 255)
        FieldDefinitionGrid.AddNewDefinition("Type", "Adapter_Type", FieldDataType.Text, "assets_adapters", 255)
        FieldDefinitionGrid.AddNewDefinition("Manufacturer", "Adapter_Manufacturer", FieldDataType.Text, "assets_adapters", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE assets_adapters ADD CONSTRAINT assets_adapters_guid FOREIGN KEY (Identifier_GUID) REFERENCES assets(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Installed software of an asset. Software_InstallDate is Text of 255, not DateTime, so date
    ''' comparisons need parsing.
    ''' </summary>
    Public Function Generate_Assets_Software_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "assets_software", 36)
        FieldDefinitionGrid.AddNewDefinition("Name", "Software_Name", FieldDataType.Text, "assets_software", 255)
        FieldDefinitionGrid.AddNewDefinition("Description", "Software_Description", FieldDataType.Text, "assets_software", 255)
        FieldDefinitionGrid.AddNewDefinition("Version", "Software_Version", FieldDataType.Text, "assets_software", 255)
        FieldDefinitionGrid.AddNewDefinition("File Path", "Software_FilePath", FieldDataType.Text, "assets_software", 255)
        FieldDefinitionGrid.AddNewDefinition("Install Date", "Software_InstallDate", FieldDataType.Text, "assets_software", 255)
        FieldDefinitionGrid.AddNewDefinition("Vendor", "Software_Vendor", FieldDataType.Text, "assets_software", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE assets_software ADD CONSTRAINT assets_software_guid FOREIGN KEY (Identifier_GUID) REFERENCES assets(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")


        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Asset field definitions in the shared two-column layout.
    ''' </summary>
    Public Function Generate_Assets_FieldDefinitions() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "assets_fields_definitions", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Data", "Field_Data", FieldDataType.Memo, "assets_fields_definitions", 0)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Per-asset field values keyed by Identifier_GUID and cascaded from assets.
    ''' </summary>
    Public Function Generate_Assets_UserDefinedFields_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "assets_fields_data", 36)
        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "assets_fields_data", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Value", "Field_Value", FieldDataType.Text, "assets_fields_data", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE assets_fields_data ADD CONSTRAINT assets_fields_data_constraint FOREIGN KEY (Identifier_GUID) REFERENCES assets(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Unlike the other primary grids, bulletins gets only the two unique indexes and no Path
    ''' foreign key, so deleting or renaming a folder row does not touch bulletins. Bulletin_Notify
    ''' is Text of 5. The bulletins_users entry names the recipients table.
    ''' </summary>
    Public Function Generate_Bulletins_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy

        FieldDefinitionGrid.AddNewDefinition("Identifier", "Identifier", FieldDataType.Number, TheObjectType.Bulletin, "bulletins", 65, True, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TheObjectType.Bulletin, "bulletins", 36, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Summary", "Bulletin_Summary", FieldDataType.Text, TheObjectType.Bulletin, "bulletins", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Description", "Bulletin_Description", FieldDataType.Memo, TheObjectType.Bulletin, "bulletins", 5000, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Expiration Date", "Bulletin_ExpirationDate", FieldDataType.DateTime, TheObjectType.Bulletin, "bulletins", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Notify", "Bulletin_Notify", FieldDataType.Text, TheObjectType.Bulletin, "bulletins", 5, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Posted", "Bulletin_DatePosted", FieldDataType.DateTime, TheObjectType.Bulletin, "bulletins", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Object_DateCreated", FieldDataType.DateTime, TheObjectType.Bulletin, "bulletins", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Modified", "Object_DateModified", FieldDataType.DateTime, TheObjectType.Bulletin, "bulletins", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Activity Log", "Activity_Log", FieldDataType.Memo, TheObjectType.Bulletin, "bulletins", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Path", "Path", FieldDataType.Text, TheObjectType.Bulletin, "bulletins", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Users", "bulletins_users", FieldDataType.List, TheObjectType.Bulletin, "bulletins", 255, False, FQP, False)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX bulletins_table_identifier ON bulletins (Identifier)")
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX bulletins_table_guid ON bulletins (Identifier_GUID)")


        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Recipients of a bulletin as one username per row. They are removed with the bulletin through
    ''' the cascading key on bulletins(Identifier_GUID).
    ''' </summary>
    Public Function Generate_Bulletins_Users_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "bulletins_users", 36)
        FieldDefinitionGrid.AddNewDefinition("Username", "Bulletin_Username", FieldDataType.Text, "bulletins_users", 255)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE bulletins_users ADD CONSTRAINT bulletins_users_guid FOREIGN KEY (Identifier_GUID) REFERENCES bulletins(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Bulletin field definitions. Bulletins have no fields_data table in this schema, so only the
    ''' definitions table exists.
    ''' </summary>
    Public Function Generate_Bulletins_FieldDefinitions() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("Field Reference Name", "Field_Reference_Name", FieldDataType.Text, "bulletins_fields_definitions", 255)
        FieldDefinitionGrid.AddNewDefinition("Field Data", "Field_Data", FieldDataType.Memo, "bulletins_fields_definitions", 0)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Placed first in GenerateFieldDefinitionGridList because every primary table except bulletins
    ''' and logs declares a foreign key to folders(Path), and that key needs the unique index
    ''' folders_table_path created here. Folders have no Identifier or GUID column: Path is their
    ''' key. CreateDatabase_Tables later writes the serialized FolderSchema and the form name into
    ''' Folder_Schema and Folder_Form.
    ''' </summary>
    Public Function Generate_Folders_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy

        FieldDefinitionGrid.AddNewDefinition("Folder Type", "Folder_Type", FieldDataType.Number, TheObjectType.Folder, "folders", 20, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Permission Entries", "Folder_PermissionEntries", FieldDataType.Memo, TheObjectType.Folder, "folders", 5000, False, FQP, True)
        ' Two entries share the display name Date Created, here and two lines below. Code that
        ' needs one of them must select it by column name, Folder_DateCreated or
        ' Object_DateCreated.
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Folder_DateCreated", FieldDataType.DateTime, TheObjectType.Folder, "folders", 65, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Is Restricted", "Folder_IsRestricted", FieldDataType.Text, TheObjectType.Folder, "folders", 5, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Object_DateCreated", FieldDataType.DateTime, TheObjectType.Folder, "folders", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Modified", "Object_DateModified", FieldDataType.DateTime, TheObjectType.Folder, "folders", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Activity Log", "Activity_Log", FieldDataType.Memo, TheObjectType.Folder, "folders", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Folder Schema", "Folder_Schema", FieldDataType.Memo, TheObjectType.Folder, "folders", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Folder Form", "Folder_Form", FieldDataType.Memo, TheObjectType.Folder, "folders", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Folder Path", "Path", FieldDataType.Text, TheObjectType.Folder, "folders", 255, False, FQP, True)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX folders_table_path ON folders (Path)")


        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Key/value store: Setting is the key, made unique by settings_uniquename, and Data is a memo.
    ''' Inserting a second row with an existing Setting name fails on that index instead of creating
    ''' a duplicate.
    ''' </summary>
    Public Function Generate_Settings_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("Setting", "Setting", FieldDataType.Text, "settings", 255)
        FieldDefinitionGrid.AddNewDefinition("Data", "Data", FieldDataType.Memo, "settings", 7000)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX settings_uniquename ON settings (Setting)")


        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' One grid spanning six single-column tables: departments, locations, work_orders_categories,
    ''' products_types, work_orders_statuses and knowledge_base_categories. Because the table
    ''' differs per entry, the status line in CreateDatabase_Tables names only departments, the
    ''' table of the first entry, while GenerateTableNames lists all six.
    ''' </summary>
    Public Function Generate_Lists_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("Department", "Department", FieldDataType.Text, "departments", 255)
        FieldDefinitionGrid.AddNewDefinition("Location", "Location", FieldDataType.Text, "locations", 255)
        FieldDefinitionGrid.AddNewDefinition("Work Order Category", "Work_Order_Category", FieldDataType.Text, "work_orders_categories", 255)
        FieldDefinitionGrid.AddNewDefinition("Product Type", "Product_Type", FieldDataType.Text, "products_types", 255)
        FieldDefinitionGrid.AddNewDefinition("Work Order Status", "Work_Order_Status", FieldDataType.Text, "work_orders_statuses", 255)
        FieldDefinitionGrid.AddNewDefinition("Knowledge Base Category", "Knowledge_Base_Category", FieldDataType.Text, "knowledge_base_categories", 255)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' group_policies pairs a Policy_Name with a Policy_Data memo. There is no index, so names are
    ''' not forced unique.
    ''' </summary>
    Public Function Generate_Group_Policy_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("Policy Name", "Policy_Name", FieldDataType.Text, "group_policies", 255)
        FieldDefinitionGrid.AddNewDefinition("Policy Data", "Policy_Data", FieldDataType.Memo, "group_policies", 0)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' related_items is one table shared by all object types: each row carries an owner GUID, a
    ''' name, two values and a Meta memo. A foreign key can reference only one parent table, so
    ''' there is none here. Each folder schema instead relates related_items to its own primary
    ''' table through Identifier_GUID.
    ''' </summary>
    Public Function Generate_RelatedItem_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid


        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "related_items", 36)
        FieldDefinitionGrid.AddNewDefinition("Related Item Name", "Related_Item_Name", FieldDataType.Text, "related_items", 255)
        FieldDefinitionGrid.AddNewDefinition("Related Item Value", "Related_Item_Value", FieldDataType.Text, "related_items", 255)
        FieldDefinitionGrid.AddNewDefinition("Related Item Value 2", "Related_Item_Value2", FieldDataType.Text, "related_items", 255)
        FieldDefinitionGrid.AddNewDefinition("Meta", "Related_Meta", FieldDataType.Memo, "related_items", 255)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Builds the per-object attachment table. The constraint text is built as in
    ''' Generate_Correspondence_Table: work_orders_attachments with work_orders gives constraint
    ''' work_orders_attachments_constraint referencing work_orders (Identifier_GUID).
    ''' Identifier_GUID ties the row to its owning object, while Attachment_GUID is a separate text
    ''' value of up to 100 characters.
    ''' </summary>
    Public Function Generate_Attachments_Table(ByVal TableName As String, ParentTableName As String) As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TableName, 36)
        FieldDefinitionGrid.AddNewDefinition("Attachment File Name", "Attachment_File_Name", FieldDataType.Text, TableName, 255)
        FieldDefinitionGrid.AddNewDefinition("Attachment Tag", "Attachment_Tag", FieldDataType.Memo, TableName, 2000)
        FieldDefinitionGrid.AddNewDefinition("Attachment Unique File Name", "Attachment_Unique_File_Name", FieldDataType.Text, TableName, 255)
        FieldDefinitionGrid.AddNewDefinition("Attachment File Extension", "Attachment_File_Extension", FieldDataType.Text, TableName, 10)
        FieldDefinitionGrid.AddNewDefinition("Attachment ObjectType", "Attachment_ObjectType", FieldDataType.Number, TableName, 10)
        FieldDefinitionGrid.AddNewDefinition("Attachment Type", "Attachment_Type", FieldDataType.Number, TableName, 10)
        FieldDefinitionGrid.AddNewDefinition("Attachment GUID", "Attachment_GUID", FieldDataType.Text, TableName, 100)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE " + TableName + " ADD CONSTRAINT " + TableName + "_constraint FOREIGN KEY (Identifier_GUID) REFERENCES " + ParentTableName + " (Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Holds attachment content in a FieldDataType.Attachment column next to an Identifier_GUID.
    ''' GenerateFieldDefinitionGridList creates it once as attachments_data without any foreign key,
    ''' so the cascades on the per-object attachment tables do not reach its rows.
    ''' </summary>
    Public Function Generate_Objects_Attachments_Data_Table(ByVal TableName As String) As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid

        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TableName, 36)
        FieldDefinitionGrid.AddNewDefinition("Attachment Data", "Attachment_Data", FieldDataType.Attachment, TableName, 0)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Products grid with the shared identity, date, log and Path columns. Vendor offers live in
    ''' the separate products_vendors table named by the Vendors entry.
    ''' </summary>
    Public Function Generate_Products_Table() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy

        FieldDefinitionGrid.AddNewDefinition("Identifier", "Identifier", FieldDataType.Number, TheObjectType.Product, "products", 65, True, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TheObjectType.Product, "products", 36, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Product Name", "Product_Name", FieldDataType.Text, TheObjectType.Product, "products", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Type", "Product_Type", FieldDataType.Text, TheObjectType.Product, "products", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Product Manufacturer", "Product_Manufacturer", FieldDataType.Text, TheObjectType.Product, "products", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Vendors", "products_vendors", FieldDataType.Text, TheObjectType.Product, "products", 255, False, FQP, False)
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Object_DateCreated", FieldDataType.DateTime, TheObjectType.Product, "products", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Modified", "Object_DateModified", FieldDataType.DateTime, TheObjectType.Product, "products", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Activity Log", "Activity_Log", FieldDataType.Memo, TheObjectType.Product, "products", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Path", "Path", FieldDataType.Text, TheObjectType.Product, "products", 255, False, FQP, True)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX products_table_identifier ON products (Identifier)")
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX products_table_guid ON products (Identifier_GUID)")
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE products ADD CONSTRAINT products_path FOREIGN KEY (Path) REFERENCES folders(Path) ON DELETE CASCADE ON UPDATE CASCADE")

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' One row per vendor offer of a product: vendor name, part number, support, warranty and a
    ''' Currency price sized 65. The rows are cascaded from products.
    ''' </summary>
    Public Function Generate_Products_Vendors_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid


        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, "products_vendors", 36)
        FieldDefinitionGrid.AddNewDefinition("Vendor Name", "Vendor_Name", FieldDataType.Text, "products_vendors", 255)
        FieldDefinitionGrid.AddNewDefinition("Part No.", "Product_Part_No", FieldDataType.Text, "products_vendors", 255)
        FieldDefinitionGrid.AddNewDefinition("Support", "Product_Support", FieldDataType.Text, "products_vendors", 255)
        FieldDefinitionGrid.AddNewDefinition("Warranty", "Product_Warranty", FieldDataType.Text, "products_vendors", 255)
        FieldDefinitionGrid.AddNewDefinition("Price", "Product_Price", FieldDataType.Currency, "products_vendors", 65)

        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE products_vendors ADD CONSTRAINT products_vendors_guid FOREIGN KEY (Identifier_GUID) REFERENCES products(Identifier_GUID) ON DELETE CASCADE ON UPDATE CASCADE")


        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' A follow-up points at its parent object by numeric Identifier and object type in
    ''' FollowUp_ObjectParent_Identifier and FollowUp_ObjectParent_Type, not by GUID. No foreign key
    ''' enforces that pairing, so a follow-up row stays when its parent is deleted. Only its Path is
    ''' tied to folders.
    ''' </summary>
    Public Function Generate_FollowUp_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy

        FieldDefinitionGrid.AddNewDefinition("Identifier", "Identifier", FieldDataType.Number, TheObjectType.FollowUp, "followups", 65, True, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("GUID", "Identifier_GUID", FieldDataType.Text, TheObjectType.FollowUp, "followups", 36, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Follow-up Summary", "FollowUp_Summary", FieldDataType.Text, TheObjectType.FollowUp, "followups", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Follow-up Message", "FollowUp_Message", FieldDataType.Memo, TheObjectType.FollowUp, "followups", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Follow-up Date Dispatched", "FollowUp_DateDispatched", FieldDataType.DateTime, TheObjectType.FollowUp, "followups", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Object Identifier", "FollowUp_ObjectParent_Identifier", FieldDataType.Number, TheObjectType.FollowUp, "followups", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Object Type", "FollowUp_ObjectParent_Type", FieldDataType.Number, TheObjectType.FollowUp, "followups", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Created", "Object_DateCreated", FieldDataType.DateTime, TheObjectType.FollowUp, "followups", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Date Modified", "Object_DateModified", FieldDataType.DateTime, TheObjectType.FollowUp, "followups", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Activity Log", "Activity_Log", FieldDataType.Memo, TheObjectType.FollowUp, "followups", 0, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Path", "Path", FieldDataType.Text, TheObjectType.FollowUp, "followups", 255, False, FQP, True)


        'Add constraints
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX followups_table_identifier ON followups (Identifier)")
        FieldDefinitionGrid.FieldParameters.Add("CREATE UNIQUE INDEX followups_table_guid ON followups (Identifier_GUID)")
        FieldDefinitionGrid.FieldParameters.Add("ALTER TABLE followups ADD CONSTRAINT followups_path FOREIGN KEY (Path) REFERENCES folders(Path) ON DELETE CASCADE ON UPDATE CASCADE")


        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' logs has no identifier, GUID, index or folder key; each row is a summary memo, a username
    ''' and a date/time. Its entries still carry TheObjectType.Log and a query policy.
    ''' </summary>
    Public Function Generate_Log_Tables() As FieldDefinitionGrid
        Dim FieldDefinitionGrid As New FieldDefinitionGrid
        Dim FQP As New FieldDefinitionQueryPolicy

        FieldDefinitionGrid.AddNewDefinition("Log Summary", "Log_Summary", FieldDataType.Memo, TheObjectType.Log, "logs", 3500, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Log User", "Log_Username", FieldDataType.Text, TheObjectType.Log, "logs", 255, False, FQP, True)
        FieldDefinitionGrid.AddNewDefinition("Log Date/Time", "Log_DateTime", FieldDataType.DateTime, TheObjectType.Log, "logs", 255, False, FQP, True)

        Return FieldDefinitionGrid
    End Function
    ''' <summary>
    ''' Returns the 48 grids in table creation order. Folders come first because later Path keys
    ''' reference folders(Path); then settings, lists and group policies; then each object family,
    ''' with its primary table ahead of the child tables whose keys reference its Identifier_GUID.
    ''' No return type is declared, so callers receive Object and use it as an ArrayList of
    ''' FieldDefinitionGrid. Each call builds new grid instances.
    ''' </summary>
    Public Function GenerateFieldDefinitionGridList()
        Dim FieldDefinitionGridList As New ArrayList

        FieldDefinitionGridList.Add(Generate_Folders_Tables)
        FieldDefinitionGridList.Add(Generate_Settings_Tables)
        FieldDefinitionGridList.Add(Generate_Lists_Tables)
        FieldDefinitionGridList.Add(Generate_Group_Policy_Table)

        'Work Orders
        Dim WorkOrdersFolderSchema As New FolderSchema
        WorkOrdersFolderSchema.Folder_Form = "work_orders"
        FieldDefinitionGridList.Add(Generate_WorkOrders_Tables)
        FieldDefinitionGridList.Add(Generate_WorkOrders_Technicians_Table)
        FieldDefinitionGridList.Add(Generate_WorkOrders_Assets_Table)
        FieldDefinitionGridList.Add(Generate_WorkOrders_Notes_Table)
        FieldDefinitionGridList.Add(Generate_WorkOrders_FieldDefinitions)
        FieldDefinitionGridList.Add(Generate_WorkOrders_UserDefinedFields_Table)
        ' Attachment and correspondence grids come right after their family's other tables. Their
        ' constraints reference the primary table created a few entries earlier.
        FieldDefinitionGridList.Add(Generate_Attachments_Table("work_orders_attachments", "work_orders"))
        FieldDefinitionGridList.Add(Generate_Correspondence_Table("work_orders_correspondence", "work_orders"))
        'Users
        FieldDefinitionGridList.Add(Generate_Users_Tables)
        FieldDefinitionGridList.Add(Generate_Users_Notes_Tables)
        FieldDefinitionGridList.Add(Generate_Users_FieldDefinitions)
        FieldDefinitionGridList.Add(Generate_Users_UserDefinedFields_Table)
        FieldDefinitionGridList.Add(Generate_Attachments_Table("users_attachments", "users"))
        FieldDefinitionGridList.Add(Generate_Correspondence_Table("users_correspondence", "users"))
        'Assets
        FieldDefinitionGridList.Add(Generate_Assets_Table)
        FieldDefinitionGridList.Add(Generate_Assets_LogicalDrives_Table)
        FieldDefinitionGridList.Add(Generate_Assets_Processors_Table)
        FieldDefinitionGridList.Add(Generate_Assets_Printers_Table)
        FieldDefinitionGridList.Add(Generate_Assets_Adapters_Table)
        FieldDefinitionGridList.Add(Generate_Assets_Software_Table)
        FieldDefinitionGridList.Add(Generate_Assets_FieldDefinitions)
        FieldDefinitionGridList.Add(Generate_Assets_UserDefinedFields_Table)
        FieldDefinitionGridList.Add(Generate_Attachments_Table("assets_attachments", "assets"))
        FieldDefinitionGridList.Add(Generate_Correspondence_Table("assets_correspondence", "assets"))
        'Companies
        FieldDefinitionGridList.Add(Generate_Companies_Tables)
        FieldDefinitionGridList.Add(Generate_Companies_FieldDefinitions)
        FieldDefinitionGridList.Add(Generate_Companies_UserDefinedFields_Table)
        FieldDefinitionGridList.Add(Generate_Attachments_Table("companies_attachments", "companies"))
        FieldDefinitionGridList.Add(Generate_Correspondence_Table("companies_correspondence", "companies"))
        'Knowledge Base
        FieldDefinitionGridList.Add(Generate_KnowledgeBase_Tables)
        FieldDefinitionGridList.Add(Generate_KnowledgeBase_FAQs_Tables)
        FieldDefinitionGridList.Add(Generate_KnowledgeBase_FieldDefinitions)
        FieldDefinitionGridList.Add(Generate_KnowledgeBase_UserDefinedFields_Table)
        FieldDefinitionGridList.Add(Generate_Attachments_Table("knowledge_base_attachments", "knowledge_base"))
        FieldDefinitionGridList.Add(Generate_Correspondence_Table("knowledge_base_correspondence", "knowledge_base"))
        'Attachment Data
        FieldDefinitionGridList.Add(Generate_Objects_Attachments_Data_Table("attachments_data"))
        'Products
        FieldDefinitionGridList.Add(Generate_Products_Table)
        FieldDefinitionGridList.Add(Generate_Products_Vendors_Tables)
        'Follow-ups
        FieldDefinitionGridList.Add(Generate_FollowUp_Tables)
        'Logs
        FieldDefinitionGridList.Add(Generate_Log_Tables)
        'Related Items
        FieldDefinitionGridList.Add(Generate_RelatedItem_Table)
        'Bulletins
        FieldDefinitionGridList.Add(Generate_Bulletins_Table)
        FieldDefinitionGridList.Add(Generate_Bulletins_Users_Table)
        FieldDefinitionGridList.Add(Generate_Bulletins_FieldDefinitions)


        Return FieldDefinitionGridList
    End Function
    ''' <summary>
    ''' Generates the default folder schemas that make up the basis of DranoTro solutions.
    ''' </summary>
    ''' <returns>A list of folder schemas.</returns>
    Public Function GenerateFolderSchemas() As ArrayList
        ' Builds eight schemas, one for each folder that CreateFolderStructure creates at the same
        ' Folder_Path. CreateDatabase_Tables matches them to folders by Folder_Form, so a new
        ' schema needs a matching Case there. Each Generate_ call builds a fresh grid, so
        ' Folder_PrimaryFieldDefinitions and the first grid in Folder_TablesFieldDefinitionGrids
        ' are separate objects with equal contents.
        Dim FolderSchemas As New ArrayList

        'Work Orders
        Dim WorkOrdersFolderSchema As New FolderSchema
        WorkOrdersFolderSchema.Folder_Form = "work_orders"
        ' Takes only the FieldDefinitions of a new work order grid; its FieldParameters statements
        ' are dropped here and kept only in the copy added on the next line.
        WorkOrdersFolderSchema.Folder_PrimaryFieldDefinitions = Generate_WorkOrders_Tables.FieldDefinitions
        WorkOrdersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_WorkOrders_Tables)
        WorkOrdersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_WorkOrders_Technicians_Table)
        WorkOrdersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_WorkOrders_Assets_Table)
        WorkOrdersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_WorkOrders_Notes_Table)
        WorkOrdersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_WorkOrders_FieldDefinitions)
        WorkOrdersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_WorkOrders_UserDefinedFields_Table)
        WorkOrdersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Attachments_Table("work_orders_attachments", "work_orders"))
        WorkOrdersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Correspondence_Table("work_orders_correspondence", "work_orders"))
        ' Each DataQuery selects a whole table and is named after it. Each DataRelation then links
        ' a child table to work_orders on Identifier_GUID, mirroring the foreign keys declared in
        ' the grids.
        WorkOrdersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM work_orders", "", "work_orders"))
        WorkOrdersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM work_orders_assets", "", "work_orders_assets"))
        WorkOrdersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM work_orders_notes", "", "work_orders_notes"))
        WorkOrdersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM work_orders_technicians", "", "work_orders_technicians"))
        WorkOrdersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM work_orders_fields_data", "", "work_orders_fields_data"))
        WorkOrdersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM work_orders_attachments", "", "work_orders_attachments"))
        WorkOrdersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM work_orders_correspondence", "", "work_orders_correspondence"))
        ' related_items is loaded whole. Its relation on Identifier_GUID links its rows to the
        ' work orders whose GUID they carry.
        WorkOrdersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM related_items", "", "related_items"))
        WorkOrdersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("work_orders_assets", "Identifier_GUID", "Identifier_GUID", "work_orders"))
        WorkOrdersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("work_orders_notes", "Identifier_GUID", "Identifier_GUID", "work_orders"))
        WorkOrdersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("work_orders_technicians", "Identifier_GUID", "Identifier_GUID", "work_orders"))
        WorkOrdersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("work_orders_fields_data", "Identifier_GUID", "Identifier_GUID", "work_orders"))
        WorkOrdersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("work_orders_attachments", "Identifier_GUID", "Identifier_GUID", "work_orders"))
        WorkOrdersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("work_orders_correspondence", "Identifier_GUID", "Identifier_GUID", "work_orders"))
        WorkOrdersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "work_orders"))
        ' Must match the path that CreateFolderStructure gives the work orders folder, since both
        ' describe the same folder row.
        WorkOrdersFolderSchema.Folder_Path = "\Work Orders"
        FolderSchemas.Add(WorkOrdersFolderSchema)

        'Users
        Dim UsersFolderSchema As New FolderSchema
        UsersFolderSchema.Folder_Form = "users"
        ' Same pattern for users. The users_correspondence grid is added to the table grids below
        ' alongside the queries and relations listed after it.
        UsersFolderSchema.Folder_PrimaryFieldDefinitions = Generate_Users_Tables.FieldDefinitions
        UsersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Users_Tables)
        UsersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Users_Notes_Tables)
        UsersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Users_FieldDefinitions)
        UsersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Users_UserDefinedFields_Table)
        UsersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Attachments_Table("users_attachments", "users"))
        UsersFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Correspondence_Table("users_correspondence", "users"))
        UsersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM users", "", "users"))
        UsersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM users_notes", "", "users_notes"))
        UsersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM users_fields_data", "", "users_fields_data"))
        UsersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM users_attachments", "", "users_attachments"))
        UsersFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM related_items", "", "related_items"))
        UsersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("users_notes", "Identifier_GUID", "Identifier_GUID", "users"))
        UsersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("users_fields_data", "Identifier_GUID", "Identifier_GUID", "users"))
        UsersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("users_attachments", "Identifier_GUID", "Identifier_GUID", "users"))
        UsersFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "users"))
        UsersFolderSchema.Folder_Path = "\Users"
        FolderSchemas.Add(UsersFolderSchema)

        'Assets
        Dim AssetsFolderSchema As New FolderSchema
        AssetsFolderSchema.Folder_Form = "assets"
        ' Assets take the largest set of child tables: five hardware tables plus field values,
        ' attachments and related items, each with a query and a relation on Identifier_GUID.
        AssetsFolderSchema.Folder_PrimaryFieldDefinitions = Generate_Assets_Table.FieldDefinitions
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Assets_Table)
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Assets_LogicalDrives_Table)
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Assets_Processors_Table)
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Assets_Printers_Table)
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Assets_Adapters_Table)
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Assets_Software_Table)
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Assets_FieldDefinitions)
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Assets_UserDefinedFields_Table)
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Attachments_Table("assets_attachments", "assets"))
        AssetsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Correspondence_Table("assets_correspondence", "assets"))
        AssetsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM assets", "", "assets"))
        AssetsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM assets_logical_drives", "", "assets_logical_drives"))
        AssetsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM assets_processors", "", "assets_processors"))
        AssetsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM assets_printers", "", "assets_printers"))
        AssetsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM assets_adapters", "", "assets_adapters"))
        AssetsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM assets_software", "", "assets_software"))
        AssetsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM assets_fields_data", "", "assets_fields_data"))
        AssetsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM assets_attachments", "", "assets_attachments"))
        AssetsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM related_items", "", "related_items"))
        AssetsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("assets_logical_drives", "Identifier_GUID", "Identifier_GUID", "assets"))
        AssetsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("assets_processors", "Identifier_GUID", "Identifier_GUID", "assets"))
        AssetsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("assets_printers", "Identifier_GUID", "Identifier_GUID", "assets"))
        AssetsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("assets_adapters", "Identifier_GUID", "Identifier_GUID", "assets"))
        AssetsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("assets_software", "Identifier_GUID", "Identifier_GUID", "assets"))
        AssetsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("assets_fields_data", "Identifier_GUID", "Identifier_GUID", "assets"))
        AssetsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("assets_attachments", "Identifier_GUID", "Identifier_GUID", "assets"))
        AssetsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "assets"))
        AssetsFolderSchema.Folder_Path = "\Assets"
        FolderSchemas.Add(AssetsFolderSchema)

        'Companies
        Dim CompaniesFolderSchema As New FolderSchema
        CompaniesFolderSchema.Folder_Form = "companies"
        ' Companies have field values, attachments and related items as children.
        CompaniesFolderSchema.Folder_PrimaryFieldDefinitions = Generate_Companies_Tables.FieldDefinitions
        CompaniesFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Companies_Tables)
        CompaniesFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Companies_FieldDefinitions)
        CompaniesFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Companies_UserDefinedFields_Table)
        CompaniesFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Attachments_Table("companies_attachments", "companies"))
        CompaniesFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Correspondence_Table("companies_correspondence", "companies"))
        CompaniesFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM companies", "", "companies"))
        CompaniesFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM companies_fields_data", "", "companies_fields_data"))
        CompaniesFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM companies_attachments", "", "companies_attachments"))
        CompaniesFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM related_items", "", "related_items"))
        CompaniesFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("companies_fields_data", "Identifier_GUID", "Identifier_GUID", "companies"))
        CompaniesFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("companies_attachments", "Identifier_GUID", "Identifier_GUID", "companies"))
        CompaniesFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "companies"))
        CompaniesFolderSchema.Folder_Path = "\Companies"
        FolderSchemas.Add(CompaniesFolderSchema)

        'Knowledge Base
        Dim KnowledgeBaseFolderSchema As New FolderSchema
        KnowledgeBaseFolderSchema.Folder_Form = "knowledge_base"
        ' Knowledge base adds FAQs to the usual field values, attachments and related items.
        KnowledgeBaseFolderSchema.Folder_PrimaryFieldDefinitions = Generate_KnowledgeBase_Tables.FieldDefinitions
        KnowledgeBaseFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_KnowledgeBase_Tables)
        KnowledgeBaseFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_KnowledgeBase_FAQs_Tables)
        KnowledgeBaseFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_KnowledgeBase_FieldDefinitions)
        KnowledgeBaseFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_KnowledgeBase_UserDefinedFields_Table)
        KnowledgeBaseFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Attachments_Table("knowledge_base_attachments", "knowledge_base"))
        KnowledgeBaseFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Correspondence_Table("knowledge_base_correspondence", "knowledge_base"))
        KnowledgeBaseFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM knowledge_base", "", "knowledge_base"))
        KnowledgeBaseFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM knowledge_base_faqs", "", "knowledge_base_faqs"))
        KnowledgeBaseFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM knowledge_base_fields_data", "", "knowledge_base_fields_data"))
        KnowledgeBaseFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM knowledge_base_attachments", "", "knowledge_base_attachments"))
        KnowledgeBaseFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM related_items", "", "related_items"))
        KnowledgeBaseFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("knowledge_base_faqs", "Identifier_GUID", "Identifier_GUID", "knowledge_base"))
        KnowledgeBaseFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("knowledge_base_fields_data", "Identifier_GUID", "Identifier_GUID", "knowledge_base"))
        KnowledgeBaseFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("knowledge_base_attachments", "Identifier_GUID", "Identifier_GUID", "knowledge_base"))
        KnowledgeBaseFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "knowledge_base"))
        KnowledgeBaseFolderSchema.Folder_Path = "\Knowledge Base"
        FolderSchemas.Add(KnowledgeBaseFolderSchema)

        'Products
        Dim ProductsFolderSchema As New FolderSchema
        ProductsFolderSchema.Folder_Form = "products"
        ' Products have a single child, products_vendors, related on Identifier_GUID.
        ProductsFolderSchema.Folder_PrimaryFieldDefinitions = Generate_Products_Table.FieldDefinitions
        ProductsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Products_Table)
        ProductsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Products_Vendors_Tables)
        ProductsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM products", "", "products"))
        ProductsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM products_vendors", "", "products_vendors"))
        ProductsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("products_vendors", "Identifier_GUID", "Identifier_GUID", "products"))
        ProductsFolderSchema.Folder_Path = "\Products"
        FolderSchemas.Add(ProductsFolderSchema)


        'Follow-ups
        Dim FollowUpsFolderSchema As New FolderSchema
        FollowUpsFolderSchema.Folder_Form = "followups"
        FollowUpsFolderSchema.Folder_PrimaryFieldDefinitions = Generate_FollowUp_Tables.FieldDefinitions
        FollowUpsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_FollowUp_Tables)
        ' Follow-ups get one grid and one query but no relations, since followups has no child
        ' tables.
        FollowUpsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM followups", "", "followups"))
        FollowUpsFolderSchema.Folder_Path = "\Follow-ups"
        FolderSchemas.Add(FollowUpsFolderSchema)

        'Bulletins
        Dim BulletinsFolderSchema As New FolderSchema
        BulletinsFolderSchema.Folder_Form = "bulletins"
        ' Bulletins relate only bulletins_users; the definitions grid is listed for table setup
        ' but not queried.
        BulletinsFolderSchema.Folder_PrimaryFieldDefinitions = Generate_Bulletins_Table.FieldDefinitions
        BulletinsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Bulletins_Table)
        BulletinsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Bulletins_Users_Table)
        BulletinsFolderSchema.Folder_TablesFieldDefinitionGrids.Add(Generate_Bulletins_FieldDefinitions)
        BulletinsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM bulletins", "", "bulletins"))
        BulletinsFolderSchema.Folder_DataQueries.Add(New DataQuery("SELECT * FROM bulletins_users", "", "bulletins_users"))
        BulletinsFolderSchema.Folder_DataRelations.Add(New DataQuery.DataRelation("bulletins_users", "Identifier_GUID", "Identifier_GUID", "bulletins"))
        BulletinsFolderSchema.Folder_Path = "\Bulletins"
        FolderSchemas.Add(BulletinsFolderSchema)


        Return FolderSchemas
    End Function
    ''' <summary>
    ''' Generates a default or aggregate list of real data table names.
    ''' </summary>
    ''' <returns>An array of available tables within the current schemas.</returns>
    Public Function GenerateTableNames() As String()
        ' Collects each distinct Field_Table over all entries of all grids, in first-seen order.
        ' The Lists grid contributes six names and each other grid usually one. Duplicates are
        ' dropped by ArrayList.IndexOf, which compares strings ordinally. A grid that throws while
        ' being enumerated is skipped without stopping the others.
        Dim FieldDefinitionGridList As ArrayList = GenerateFieldDefinitionGridList()
        Dim TableNameList As New ArrayList

        For Each FieldDefinitionGrid As FieldDefinitionGrid In FieldDefinitionGridList
            Try
                For Each FieldDefinition As FieldDefinition In FieldDefinitionGrid.FieldDefinitions
                    If TableNameList.IndexOf(FieldDefinition.Field_Table) = -1 Then TableNameList.Add(FieldDefinition.Field_Table)
                Next
            Catch ex As Exception

            End Try
        Next

        Return TableNameList.ToArray(GetType(String))
    End Function
    ''' <summary>
    ''' Persisted with the other settings by ConfigurationSave and ConfigurationLoad.
    ''' </summary>
    Public Property DatabaseDataReaderAlgorithm As Boolean = True
    ''' <summary>
    ''' Defaults to WindowsAuthentication, which matters only for the SqlServer type with the
    ''' SqlServer provider.
    ''' </summary>
    Public Property DatabaseAuthenticationType As DatabaseManagement.AuthenticationType = DatabaseManagement.AuthenticationType.WindowsAuthentication
    ''' <summary>
    ''' Used as User ID or Uid by the Access OLEDB, MySql, ODBC and SqlServer
    ''' database-authentication strings; Windows authentication leaves it out.
    ''' </summary>
    Public Property DatabaseUsername As String = "Admin"
    Public Property DatabasePassword As String = ""
    ''' <summary>
    ''' Server host for the MySql and SqlServer strings, but the DSN name for both ODBC branches. It
    ''' is not part of the Access OLEDB string, where the file path comes from DatabaseName. It also
    ''' appears in the status and error texts of the server create and delete paths.
    ''' </summary>
    Public Property DatabaseServer As String
    ''' <summary>
    ''' Defaults to an Access database reached through OLEDB. DatabaseType and DatabaseProvider
    ''' together select the connection string branch.
    ''' </summary>
    Public Property DatabaseType As DbType = DbType.Access
    ''' <summary>
    ''' Pairs that match no branch, such as Access with the SqlServer provider, make
    ''' GenerateConnectionString return Nothing.
    ''' </summary>
    Public Property DatabaseProvider As DbProvider = DbProvider.OLEDB
    ''' <summary>
    ''' For Access this is the path of the .mdb file. CreateDatabase_Thread overwrites it with
    ''' dranotro for server databases.
    ''' </summary>
    Public Property DatabaseName As String = "dranotro"
    ''' <summary>
    ''' Set by CreateDatabase and UpgradeDatabase just before their worker starts, and read by
    ''' CreateDatabase_Tables and RestoreTemplateDatabaseStructure during the run.
    ''' </summary>
    Public Property DatabaseManagementMode As DatabaseManagement.ManagementMode = DatabaseManagement.ManagementMode.Create
    ''' <summary>
    ''' These three service restart settings are carried through ConfigurationLoad and
    ''' ConfigurationSave here. The count is saved together with the limit, so its current value
    ''' persists across save and load.
    ''' </summary>
    Public Property ServiceAutoRestart As Boolean = True
    Public Property ServiceAutoRestartMax As Integer = 3
    Public Property ServiceAutoRestartCount As Integer = 0
    ''' <summary>
    ''' Builds the string from the current properties, choosing first by DatabaseType and then by
    ''' DatabaseProvider. Values are concatenated as-is. For example, SqlServer type, SqlServer
    ''' provider, Windows authentication, server DBHOST and name dranotro give
    ''' Server=DBHOST;Database=dranotro;Trusted_Connection=True;. DbType.Other, and any provider
    ''' that matches no inner branch, fall through and return Nothing.
    ''' </summary>
    Public Function GenerateConnectionString() As String
        Select Case Me.DatabaseType
            Case DbType.Access
                'if this is an access database
                If Me.DatabaseProvider = DbProvider.OLEDB Then
                    Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Me.DatabaseName + ";User ID=" + Me.DatabaseUsername + ";Password=" + Me.DatabasePassword + ";Extended Properties=;Mode=Share Deny None"
                ElseIf Me.DatabaseProvider = DbProvider.ODBC Then
                    Return "Dsn=" + Me.DatabaseServer + ";Uid=" + Me.DatabaseUsername + ";Pwd=" + Me.DatabasePassword
                End If
            Case DbType.MySql
                Return "Data Source=" + Me.DatabaseServer + ";Database=" + Me.DatabaseName + ";User ID=" + Me.DatabaseUsername + ";Password=" + Me.DatabasePassword
            Case DbType.SqlServer
                If Me.DatabaseProvider = DbProvider.SqlServer Then
                    Select Case Me.DatabaseAuthenticationType
                        Case AuthenticationType.WindowsAuthentication
                            Return "Server=" + Me.DatabaseServer + ";Database=" + Me.DatabaseName + ";Trusted_Connection=True;"
                        Case AuthenticationType.DatabaseAuthentication
                            Return "Data Source=" + Me.DatabaseServer + ";Initial Catalog=" + Me.DatabaseName + ";User Id=" + Me.DatabaseUsername + ";Password=" + Me.DatabasePassword + ";"
                    End Select
                ElseIf Me.DatabaseProvider = DbProvider.ODBC Then
                    Return "Dsn=" + Me.DatabaseServer + ";Uid=" + Me.DatabaseUsername + ";Pwd=" + Me.DatabasePassword
                End If
            Case DbType.Other

        End Select
    End Function
    ''' <summary>
    ''' Same as the Access string above, with _compact appended to the file path. For example,
    ''' C:\Data\dranotro.mdb becomes C:\Data\dranotro.mdb_compact. MySql, SqlServer and Other
    ''' return Nothing.
    ''' </summary>
    Public Function GenerateConnectionString_CompactAndRepair() As String
        Select Case Me.DatabaseType
            Case DbType.Access
                'if this is an access database
                If Me.DatabaseProvider = DbProvider.OLEDB Then
                    Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Me.DatabaseName + "_compact;User ID=" + Me.DatabaseUsername + ";Password=" + Me.DatabasePassword + ";Extended Properties=;Mode=Share Deny None;"
                ElseIf Me.DatabaseProvider = DbProvider.ODBC Then
                    Return "Dsn=" + Me.DatabaseServer + ";Uid=" + Me.DatabaseUsername + ";Pwd=" + Me.DatabasePassword
                End If
            Case DbType.MySql

            Case DbType.SqlServer

            Case DbType.Other

        End Select
    End Function
    ''' <summary>
    ''' Builds a throwaway DataAccessLayer from the current settings and returns its own test
    ''' result. ShowError is passed through to Database_TestConnection. Any exception, including one
    ''' from building the connection string or the layer itself, becomes TheRequestResponse.False.
    ''' </summary>
    Public Function TestConnection(ByVal ShowError As Boolean) As TheRequestResponse
        Try
            Dim db As New DataAccessLayer(GenerateConnectionString(), DatabaseProvider)
            db.ConnectionDatabaseType = DatabaseType
            db.ConnectionProvider = DatabaseProvider
            Return db.Database_TestConnection(ShowError)
        Catch ex As Exception
            Return TheRequestResponse.False
        End Try
    End Function
    ''' <summary>
    ''' Sets the mode before starting the worker so CreateDatabase_Tables runs in Create mode. The
    ''' new thread replaces CurrentThread, so only the most recently started run can be cancelled.
    ''' The call returns at once; results arrive only through OnCreationStatusUpdated.
    ''' </summary>
    Public Sub CreateDatabase()
        Me.DatabaseManagementMode = DatabaseManagement.ManagementMode.Create
        CurrentThread = New Threading.Thread(AddressOf CreateDatabase_Thread)
        CurrentThread.Start()
    End Sub
    ''' <summary>
    ''' Skips CreateDatabase_Thread and starts CreateDatabase_Tables directly, so no database is
    ''' created and no Access template is copied. The connection must already name the existing
    ''' database. Tables are passed to Database_CreateTable in UpgradeDatabaseStructure mode, and
    ''' the XML template restore is skipped.
    ''' </summary>
    Public Sub UpgradeDatabase()
        Me.DatabaseManagementMode = DatabaseManagement.ManagementMode.UpgradeDatabaseStructure
        CurrentThread = New Threading.Thread(AddressOf CreateDatabase_Tables)
        CurrentThread.Start()
    End Sub
    ''' <summary>
    ''' Runs on the calling thread and reports failures through message boxes, with one 10 percent
    ''' Creating status before the drop. It connects with the current connection string and leaves
    ''' that string and the provider in the shared DataManagement settings.
    ''' </summary>
    Public Sub DeleteDatabase()
        Dim dal As FendeTix.DranoTro.Components.Data.DataAccessLayer
        'Try to connect to the data store
        dal = New DataAccessLayer(Me.GenerateConnectionString, Me.DatabaseProvider)
        FendeTix.DranoTro.Components.Data.DataManagement.DataConnectionString = Me.GenerateConnectionString
        FendeTix.DranoTro.Components.Data.DataManagement.DataProvider = Me.DatabaseProvider
        dal.ConnectionDatabaseType = DatabaseType
        dal.ConnectionProvider = DatabaseProvider
        dal.Database_ConnectionOpen(True)
        If dal.Connection.State = ConnectionState.Open Then
            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Deleting database on " + Me.DatabaseServer, 10)
            Dim sqlcom As IDbCommand
            Try
                ' USE MASTER moves the session off the database about to be dropped, because SQL
                ' Server refuses to drop the database a connection is using. If this command or
                ' the drop throws, the message is shown and the connection is still closed
                ' afterwards.
                sqlcom = ProviderFactory.GenerateCommand("USE MASTER", CommandType.Text, Nothing, Me.DatabaseProvider)
                sqlcom.Connection = dal.Connection
                sqlcom.ExecuteNonQuery()

                ' The dropped name is the fixed name dranotro, the same one CreateDatabase_Thread
                ' creates.
                sqlcom = ProviderFactory.GenerateCommand("DROP DATABASE dranotro", CommandType.Text, Nothing, Me.DatabaseProvider)
                sqlcom.Connection = dal.Connection
                sqlcom.ExecuteNonQuery()
            Catch ex As Exception
                ' Errors from either command end here; the connection close below still runs.
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            dal.Database_ConnectionClose()
        Else
            MessageBox.Show("Unable to open the database.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Entry point of the CreateDatabase worker. For Access, DatabaseName is a file path: the
    ''' template .mdb is copied there and the tables are built in the copy. Other types connect to
    ''' the server with the current settings, issue CREATE DATABASE dranotro, point DatabaseName at
    ''' it and continue with CreateDatabase_Tables.
    ''' </summary>
    Private Sub CreateDatabase_Thread()

        If Me.DatabaseType = DbType.Access Then
            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Initializing...", 5)

            ' The template is read from the application's startup folder. Its absence produces the
            ' reinstall message below and nothing is created.
            Dim TemplateDatabase As String = Application.StartupPath + "\template_access_database.mdb"
            If System.IO.File.Exists(TemplateDatabase) = True Then
                Try
                    RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Creating database at " + Me.DatabaseName, 10)
                    ' File.Copy without the overwrite flag throws when a file already exists at
                    ' DatabaseName, and that case is reported by the catch below with the
                    ' folder-permission message. A relative DatabaseName resolves against the
                    ' current directory.
                    System.IO.File.Copy(TemplateDatabase, Me.DatabaseName)

                    ' The copy is checked again before any table is created, so a copy that
                    ' finished without the file appearing is reported as an error.
                    If System.IO.File.Exists(Me.DatabaseName) Then
                        CreateDatabase_Tables()
                    Else
                        RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "Could not copy the template database to the target directory.  To address this, check the folder permissions of the target directory.", 100)
                    End If
                Catch ex As Exception
                    ' This Try also encloses CreateDatabase_Tables, so an exception that escapes
                    ' table setup on the Access path is reported with this copy message as well.
                    RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "Could not copy the template database to the target directory.  To address this, check the folder permissions of the target directory.", 100)
                End Try
            Else
                RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "An error occurred while attempting to create the database: the template database could not be located.  To address this, please reinstall the application.", 100)
            End If
        Else
            ' Server databases: the DataAccessLayer and the shared DataManagement settings both
            ' use the connection string built from the current DatabaseName, before it is set to
            ' dranotro.
            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Connecting...", 5)
            Dim TargetDatabase As New DataAccessLayer(Me.GenerateConnectionString, Me.DatabaseProvider)
            FendeTix.DranoTro.Components.Data.DataManagement.DataConnectionString = Me.GenerateConnectionString
            FendeTix.DranoTro.Components.Data.DataManagement.DataProvider = Me.DatabaseProvider
            TargetDatabase.ConnectionDatabaseType = DatabaseType
            TargetDatabase.ConnectionProvider = DatabaseProvider

            ' Opens the server connection; the state check below decides between creating the
            ' database and reporting that it could not be opened.
            TargetDatabase.Database_ConnectionOpen(False)

            Try
                If TargetDatabase.Connection.State = ConnectionState.Open Then
                    RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Creating database on " + Me.DatabaseServer, 10)
                    Dim sqlcom As IDbCommand
                    Try
                        ' The database name is fixed as dranotro, whatever DatabaseName held
                        ' before this call.
                        sqlcom = ProviderFactory.GenerateCommand("CREATE DATABASE dranotro", CommandType.Text, Nothing, Me.DatabaseProvider)
                        sqlcom.Connection = TargetDatabase.Connection
                        sqlcom.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Raised for any exception from CREATE DATABASE, not only a name clash.
                        ' Execution then continues, and the tables are set up in dranotro.
                        RaiseEvent OnCreationStatusUpdated(CreationStatus.DatabaseExists, "A database with the name ""dranotro"" already exists.", 10)
                    End Try

                    ' Set before CreateDatabase_Tables so its connection strings name dranotro,
                    ' the database just created or the one already there.
                    Me.DatabaseName = "dranotro"
                    ' The server connection is closed first because CreateDatabase_Tables opens
                    ' its own, built from the updated DatabaseName.
                    TargetDatabase.Database_ConnectionClose()

                    CreateDatabase_Tables()
                Else
                    RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "Error while creating database.  Could not open database." + Me.DatabaseServer, 100)
                End If
            Catch ex As Exception
                ' Reached by exceptions from the state check, the close, or anything that escapes
                ' CreateDatabase_Tables on this path. Exit Sub ends the worker.
                RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "Error while creating database: " + ex.Message, 100)
                Exit Sub
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Shared last stage of create and upgrade. In order, it opens the target database, creates
    ''' every table from GenerateFieldDefinitionGridList, registers the fields of six primary
    ''' tables, restores the template (Create mode only), imports field definitions from disk,
    ''' builds the folder tree, and stores each folder schema before raising Complete. Progress runs
    ''' from 30 to 50 for tables and from 50 to 70 for field registration, then takes the fixed
    ''' values 91, 75 and 95 to 100.
    ''' </summary>
    Private Sub CreateDatabase_Tables()
        Try
        Catch ex As Exception

        End Try

        'This is the path to the database to be created
        Dim TargetDatabase As New DataAccessLayer(Me.GenerateConnectionString, Me.DatabaseProvider)
        ' The later FieldManagement, BackupManagement, FolderManagement and Folder calls in this
        ' method are given no connection, so the shared DataManagement settings set here are the
        ' only connection state this method hands them.
        FendeTix.DranoTro.Components.Data.DataManagement.DataConnectionString = Me.GenerateConnectionString
        FendeTix.DranoTro.Components.Data.DataManagement.DataProvider = Me.DatabaseProvider
        TargetDatabase.ConnectionDatabaseType = DatabaseType
        TargetDatabase.ConnectionProvider = DatabaseProvider
        TargetDatabase.Database_ConnectionOpen(False)
        ' The transaction is started and committed at once with nothing between. It serves only as
        ' a check that the connection is usable before any table is created.
        If TargetDatabase.Transaction_START = TheRequestResponse.True Then
            TargetDatabase.Transaction_COMMIT()

            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Setting up tables...", 30)

            'Create the tables
            Dim FieldDefinitionGrid As FieldDefinitionGrid
            ' Each grid adds 20 divided by the grid count. With 48 grids that is about 0.4167 a
            ' step: the first status reports CInt(30.4167) = 30, and the last one reaches 50.
            Dim TableCounterIncrement As Double = 30
            Dim FieldDefinitionGridList As ArrayList = GenerateFieldDefinitionGridList()
            Dim TableFieldDefinition As New Hashtable
            ' A single Try surrounds the whole loop. The first grid that throws ends table
            ' creation for itself and for every grid after it. The exception is reported as Error,
            ' the connection is closed and none of the later setup steps run.
            Try
                ' The order of the list is the order tables are created, so folders and each
                ' parent table exist before the foreign keys that reference them.
                For Each FieldDefinitionGrid In FieldDefinitionGridList
                    TableCounterIncrement += 20 / FieldDefinitionGridList.Count
                    ' Reads the first definition of each grid for the table name, so a grid with
                    ' no definitions throws here and ends table creation. For the Lists grid this
                    ' names only departments.
                    RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Setting up " + DirectCast(FieldDefinitionGrid.FieldDefinitions(0), FieldDefinition).Field_Table + " table...", CInt(TableCounterIncrement))
                    ' The management mode passed here decides how each grid is applied, so Create
                    ' and UpgradeDatabaseStructure both run this same loop.
                    TargetDatabase.Database_CreateTable(FieldDefinitionGrid, Me.DatabaseManagementMode)
                Next
            Catch ex As Exception
                RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "Error while creating tables: " + ex.Message, 100)
                TargetDatabase.Database_ConnectionClose()
                Exit Sub
            End Try

            'Create the field definitions
            Dim FieldDefinition As FieldDefinition
            ' Restarts at 50 for the second pass. The step uses the count of the first list, which
            ' equals the count of the fresh list iterated below, since both come from the same
            ' method: 48 steps take it to 70.
            TableCounterIncrement = 50
            Dim TableFieldAttributes As New Hashtable
            ' A status event is raised for every field of every grid, including fields of tables
            ' that the Select below then skips.
            For Each FieldDefinitionGrid In GenerateFieldDefinitionGridList()
                TableCounterIncrement += 20 / FieldDefinitionGridList.Count
                For Each FieldDefinition In FieldDefinitionGrid.FieldDefinitions
                    RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Embedding field policies for " + FieldDefinition.Field_Name + " field...", CInt(TableCounterIncrement))
                    ' Only entries of users, work_orders, assets, companies, knowledge_base and
                    ' bulletins are registered with FieldManagement.Field_Add. Child tables,
                    ' products, followups, folders, logs and settings are left out. This loop is
                    ' not inside a Try, so a failing Field_Add leaves the method and is reported
                    ' by the caller's handler.
                    Select Case FieldDefinition.Field_Table
                        Case "users"
                            FieldManagement.Field_Add(FieldDefinition)
                        Case "work_orders"
                            FieldManagement.Field_Add(FieldDefinition)
                        Case "assets"
                            FieldManagement.Field_Add(FieldDefinition)
                        Case "companies"
                            FieldManagement.Field_Add(FieldDefinition)
                        Case "knowledge_base"
                            FieldManagement.Field_Add(FieldDefinition)
                        Case "bulletins"
                            FieldManagement.Field_Add(FieldDefinition)
                    End Select
                Next
            Next
            ' Only the wording differs between modes; both continue into
            ' RestoreTemplateDatabaseStructure.
            Select Case DatabaseManagementMode
                Case ManagementMode.Create
                    RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Setting field policy attributes and creating default settings...", 70)
                Case ManagementMode.UpgradeDatabaseStructure
                    RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Setting field policy attributes and repairing settings...", 70)
            End Select

            ' Raises its own 91 percent status and does real work only in Create mode. Its Error
            ' events do not stop the steps that follow.
            RestoreTemplateDatabaseStructure()

            ' This 75 follows the 91 raised inside RestoreTemplateDatabaseStructure, so progress
            ' moves backwards here.
            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Importing field definition attributes...", 75)

            'Import the field definitions
            Dim FieldDefinitionsPath As String = Application.StartupPath + "\Field Definitions"
            ' Field definition files are read from the Field Definitions folder under the startup
            ' path in both modes.
            FieldManagement.Field_ImportAll(FieldDefinitionsPath)

            'Create the default folders
            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Analyzing and setting up folder structure...", 95)
            ' The folder schema loop below retrieves these folders by type, so they must be
            ' created before it runs.
            CreateFolderStructure()

            Try
                'Add embedded folder schemas.
                For Each FolderSchema As FolderSchema In GenerateFolderSchemas()
                    ' Eight Case values, one for each Folder_Form set in GenerateFolderSchemas. A
                    ' schema with any other Folder_Form is skipped without an error.
                    Select Case FolderSchema.Folder_Form
                        Case "users"
                            ' Each Case repeats the same steps for its folder type: retrieve the
                            ' folder, serialize the schema, write Folder_Schema and Folder_Form,
                            ' then Save. A retrieval returning Nothing throws on the next use,
                            ' sends the loop to the Error branch, and skips the remaining schemas,
                            ' the version record and Complete.
                            Dim UserFolder As Folder = FolderManagement.Folder_Retrieve(TheFolderType.Users)
                            Dim SerializedFolderSchema As String = dtFunctions.GetSerializedClass(FolderSchema, GetType(FolderSchema))

                            UserFolder.ObjectFieldCollection("Folder_Schema").Field_Value = SerializedFolderSchema
                            UserFolder.ObjectFieldCollection("Folder_Form").Field_Value = FolderSchema.Folder_Form
                            UserFolder.Save()
                        Case "work_orders"
                            Dim WorkOrderFolder As Folder = FolderManagement.Folder_Retrieve(TheFolderType.WorkOrders)
                            Dim SerializedFolderSchema As String = dtFunctions.GetSerializedClass(FolderSchema, GetType(FolderSchema))

                            WorkOrderFolder.ObjectFieldCollection("Folder_Schema").Field_Value = SerializedFolderSchema
                            WorkOrderFolder.ObjectFieldCollection("Folder_Form").Field_Value = FolderSchema.Folder_Form
                            WorkOrderFolder.Save()
                        Case "assets"
                            Dim AssetFolder As Folder = FolderManagement.Folder_Retrieve(TheFolderType.Asset)
                            Dim SerializedFolderSchema As String = dtFunctions.GetSerializedClass(FolderSchema, GetType(FolderSchema))

                            AssetFolder.ObjectFieldCollection("Folder_Schema").Field_Value = SerializedFolderSchema
                            AssetFolder.ObjectFieldCollection("Folder_Form").Field_Value = FolderSchema.Folder_Form
                            AssetFolder.Save()
                        Case "companies"
                            Dim CompanyFolder As Folder = FolderManagement.Folder_Retrieve(TheFolderType.Company)
                            Dim SerializedFolderSchema As String = dtFunctions.GetSerializedClass(FolderSchema, GetType(FolderSchema))

                            CompanyFolder.ObjectFieldCollection("Folder_Schema").Field_Value = SerializedFolderSchema
                            CompanyFolder.ObjectFieldCollection("Folder_Form").Field_Value = FolderSchema.Folder_Form
                            CompanyFolder.Save()
                        Case "knowledge_base"
                            Dim KnowledgeBaseFolder As Folder = FolderManagement.Folder_Retrieve(TheFolderType.KnowledgeBase)
                            Dim SerializedFolderSchema As String = dtFunctions.GetSerializedClass(FolderSchema, GetType(FolderSchema))

                            KnowledgeBaseFolder.ObjectFieldCollection("Folder_Schema").Field_Value = SerializedFolderSchema
                            KnowledgeBaseFolder.ObjectFieldCollection("Folder_Form").Field_Value = FolderSchema.Folder_Form
                            KnowledgeBaseFolder.Save()
                        Case "bulletins"
                            Dim BulletinsFolder As Folder = FolderManagement.Folder_Retrieve(TheFolderType.Bulletins)
                            Dim SerializedFolderSchema As String = dtFunctions.GetSerializedClass(FolderSchema, GetType(FolderSchema))

                            BulletinsFolder.ObjectFieldCollection("Folder_Schema").Field_Value = SerializedFolderSchema
                            BulletinsFolder.ObjectFieldCollection("Folder_Form").Field_Value = FolderSchema.Folder_Form
                            BulletinsFolder.Save()
                        Case "followups"
                            Dim FollowUpsFolder As Folder = FolderManagement.Folder_Retrieve(TheFolderType.FollowUps)
                            Dim SerializedFolderSchema As String = dtFunctions.GetSerializedClass(FolderSchema, GetType(FolderSchema))

                            FollowUpsFolder.ObjectFieldCollection("Folder_Schema").Field_Value = SerializedFolderSchema
                            FollowUpsFolder.ObjectFieldCollection("Folder_Form").Field_Value = FolderSchema.Folder_Form
                            FollowUpsFolder.Save()
                        Case "products"
                            Dim ProductsFolder As Folder = FolderManagement.Folder_Retrieve(TheFolderType.Products)
                            Dim SerializedFolderSchema As String = dtFunctions.GetSerializedClass(FolderSchema, GetType(FolderSchema))

                            ProductsFolder.ObjectFieldCollection("Folder_Schema").Field_Value = SerializedFolderSchema
                            ProductsFolder.ObjectFieldCollection("Folder_Form").Field_Value = FolderSchema.Folder_Form
                            ProductsFolder.Save()

                    End Select
                Next

                ' The platform version is recorded, and Complete is raised, only after every
                ' schema has been saved. Any exception above skips both and is reported to
                ' listeners as Error instead.
                DataManagement.Session.Settings_PlatformVersion = Application.ProductVersion
                RaiseEvent OnCreationStatusUpdated(CreationStatus.Complete, "Database creation was completed successfully!", 100)
            Catch ex As Exception
                RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "Error while setting up folder structure: " + ex.Message, 100)
            Finally
                ' The connection opened at the start of this method is closed on both the success
                ' and error paths of the schema stage.
                TargetDatabase.Database_ConnectionClose()
            End Try
        Else
            RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "Error while opening database...", 100)
            TargetDatabase.Transaction_COMMIT()
        End If


    End Sub
    ''' <summary>
    ''' Maps a zero-based selection index to an object type: 0 work order, 1 user, 2 company, 3
    ''' knowledge base, 4 asset. Any other value matches no Case, and the function returns the
    ''' enum's default value rather than raising an error.
    ''' </summary>
    Public Function GetObjectTypeFromSelection(ByVal Selection As Integer) As TheObjectType
        Select Case Selection
            Case 0
                Return TheObjectType.WorkOrder
            Case 1
                Return TheObjectType.User
            Case 2
                Return TheObjectType.Company
            Case 3
                Return TheObjectType.KnowledgeBase
            Case 4
                Return TheObjectType.Asset
        End Select
    End Function
    ''' <summary>
    ''' In Create mode, restores the database_template.xml file from the startup folder through
    ''' BackupManagement.Restore; in any other mode it only reports the 91 percent status. Problems
    ''' are raised as Error events and never thrown, so the caller carries on. The wait cursor is
    ''' set at the start and reset at the end.
    ''' </summary>
    Public Sub RestoreTemplateDatabaseStructure()
        Cursor.Current = Cursors.WaitCursor
        Try
            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Finalizing database structure...", 91)
            If Me.DatabaseManagementMode = DatabaseManagement.ManagementMode.Create Then
                'Now implement the database template
                Dim SerializedDefinitionPath As String = Application.StartupPath + "\database_template.xml"
                If System.IO.File.Exists(SerializedDefinitionPath) = True Then
                    ' A False result from Restore produces the same could-not-be-located message
                    ' as a missing file, even though the file exists at this point.
                    If BackupManagement.Restore(SerializedDefinitionPath) = False Then RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "While the application database was created, the field definition attributes could not be generated.  The file " + SerializedDefinitionPath + " could not be located.  Please re-install the DranoTro Server software and try again.", 100)
                Else
                    RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "While the application database was created, the field definition attributes could not be generated.  The file " + SerializedDefinitionPath + " could not be located.  Please re-install the DranoTro Server software and try again.", 100)
                End If
            End If
        Catch ex As Exception
            RaiseEvent OnCreationStatusUpdated(CreationStatus.Error, "While the application database was created, the field definition attributes could not be generated.  Please try again or contact Fendetix support for more information.", 100)
        End Try
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Walks every collection in the export class and applies each definition with
    ''' FieldManagement.Field_Update, keyed by its Field_ReferenceName and with False as the third
    ''' argument. A Nothing argument does nothing. A status event at 92 is raised once per
    ''' definition of the five listed object types, so a large export raises many repeated events.
    ''' </summary>
    Public Sub BeginFieldDefinitionManagement(ByVal FieldDefinitionCollectionExportClass As FieldDefinitionCollectionExportClass)
        If Not FieldDefinitionCollectionExportClass Is Nothing Then
            Dim FieldDefinitionCollection As ArrayList
            Dim FieldDefinition As FieldDefinition
            For Each FieldDefinitionCollection In FieldDefinitionCollectionExportClass.FieldDefinitionCollections
                For Each FieldDefinition In FieldDefinitionCollection
                    ' Definitions of other object types get no status event but are still updated
                    ' below.
                    Select Case FieldDefinition.Field_ObjectType
                        Case TheObjectType.WorkOrder
                            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Setting field policy attributes for work order forms...", 92)
                        Case TheObjectType.User
                            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Setting field policy attributes for user forms...", 92)
                        Case TheObjectType.Company
                            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Setting field policy attributes for company forms...", 92)
                        Case TheObjectType.KnowledgeBase
                            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Setting field policy attributes for knowledge base forms...", 92)
                        Case TheObjectType.Asset
                            RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Setting field policy attributes for asset forms...", 92)
                    End Select
                    ' Not inside a Try, so an exception from Field_Update stops the remaining
                    ' definitions and reaches the caller.
                    FieldManagement.Field_Update(FieldDefinition.Field_ReferenceName, FieldDefinition, False)
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Creates ten folders. The first seven are each preceded by a status event and a half-second
    ''' pause, about 3.5 seconds in total. Paths match the Folder_Path values in
    ''' GenerateFolderSchemas, and the primary tables' Path foreign keys point at these folder rows.
    ''' </summary>
    Public Sub CreateFolderStructure()

        'Create the work orders folder
        RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Creating work orders directory...", 95)
        ' The pause only spaces out the status messages; the Create call follows unchanged.
        System.Threading.Thread.Sleep(500)
        Dim WorkOrdersFolder As New Folder(TheFolderType.WorkOrders, "\Work Orders")
        WorkOrdersFolder.Create()
        'Create the incoming work orders folder
        RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Creating incoming work orders directory...", 96)
        System.Threading.Thread.Sleep(500)
        ' Incoming and Completed Work Orders are plain TheFolderType.Folder subfolders. They are
        ' created after their \Work Orders parent.
        Dim IncomingWorkOrders As New Folder(TheFolderType.Folder, "\Work Orders\Incoming Work Orders")
        IncomingWorkOrders.Create()
        'Create the completed work orders folder
        RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Creating completed work orders directory...", 97)
        System.Threading.Thread.Sleep(500)
        Dim CompletedWorkOrders As New Folder(TheFolderType.Folder, "\Work Orders\Completed Work Orders")
        CompletedWorkOrders.Create()
        'Create the users folder
        RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Creating users directory...", 98)
        System.Threading.Thread.Sleep(500)
        Dim UsersFolder As New Folder(TheFolderType.Users, "\Users")
        UsersFolder.Create()
        'Create the companies folder
        RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Creating companies directory...", 98)
        System.Threading.Thread.Sleep(500)
        Dim CompaniesFolder As New Folder(TheFolderType.Company, "\Companies")
        CompaniesFolder.Create()
        'Create the knowledge base folder
        RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Creating knowledge base directory...", 99)
        System.Threading.Thread.Sleep(500)
        Dim KnowledgeBaseFolder As New Folder(TheFolderType.KnowledgeBase, "\Knowledge Base")
        KnowledgeBaseFolder.Create()
        'Create the assets folder
        RaiseEvent OnCreationStatusUpdated(CreationStatus.Creating, "Creating assets directory...", 99)
        System.Threading.Thread.Sleep(500)
        Dim AssetsFolder As New Folder(TheFolderType.Asset, "\Assets")
        AssetsFolder.Create()

        'Create the bulletins folder
        Dim BulletinsFolder As New Folder(TheFolderType.Bulletins, "\Bulletins")
        ' Bulletins, products and follow-ups are created without a status event or pause, so the
        ' reported progress stays at 99 while they are made.
        BulletinsFolder.Create()

        'Create the products folder
        Dim productsFolder As New Folder(TheFolderType.Products, "\Products")
        productsFolder.Create()

        'Create the follow-ups folder
        Dim FollowUpsFolder As New Folder(TheFolderType.FollowUps, "\Follow-ups")
        FollowUpsFolder.Create()

    End Sub
#End Region

#Region " Database Configuration Management "
    ''' <summary>
    ''' Shared and fixed to the startup folder. The file lives beside the executable, and its name
    ''' includes spaces.
    ''' </summary>
    Public Shared ReadOnly Property ConfigurationPath As String
        Get
            Return Application.StartupPath + "\Database Configuration Settings.xml"
        End Get
    End Property
    ''' <summary>
    ''' A file that exists but that DatabaseConfigurationSettings.LoadConfiguration returns as
    ''' Nothing counts as no configuration. Unlike ConfigurationLoad, this method has no Try, so an
    ''' exception from LoadConfiguration reaches the caller.
    ''' </summary>
    Public Function ConfigurationExists() As Boolean
        If System.IO.File.Exists(ConfigurationPath) Then
            'Try to load this configuration
            Dim DatabaseConfigurationSettings As DatabaseConfigurationSettings = DatabaseConfigurationSettings.LoadConfiguration
            If Not DatabaseConfigurationSettings Is Nothing Then
                'Yes, there is a configuration file
                Return True
            Else
                'Something wrong with the configuration file
                Return False
            End If
        Else
            'No configuration file exists
            Return False
        End If
    End Function
    ''' <summary>
    ''' Copies eleven saved settings into this instance. It then writes the resulting connection
    ''' string and provider into the shared DataManagement settings and switches DataManagement to
    ''' database mode. Any exception returns False, but properties assigned before it stay changed.
    ''' </summary>
    Public Function ConfigurationLoad() As Boolean
        Try
            'IF the configuration file exists then
            If System.IO.File.Exists(ConfigurationPath) Then
                'Load the database configuration settings.
                Dim DatabaseConfigurationSettings As DatabaseConfigurationSettings = DatabaseConfigurationSettings.LoadConfiguration
                If Not DatabaseConfigurationSettings Is Nothing Then
                    'Import the configuration settings.
                    Me.DatabaseAuthenticationType = DatabaseConfigurationSettings.DatabaseAuthenticationType
                    Me.DatabaseProvider = DatabaseConfigurationSettings.DatabaseProvider
                    Me.DatabaseType = DatabaseConfigurationSettings.DatabaseType
                    Me.DatabaseName = DatabaseConfigurationSettings.DatabaseName
                    Me.DatabaseServer = DatabaseConfigurationSettings.DatabaseServer
                    Me.DatabaseDataReaderAlgorithm = DatabaseConfigurationSettings.DatabaseDataReaderAlgorithm
                    Me.DatabaseUsername = DatabaseConfigurationSettings.DatabaseUsername
                    Me.DatabasePassword = DatabaseConfigurationSettings.DatabasePassword
                    Me.ServiceAutoRestart = DatabaseConfigurationSettings.ServiceAutoRestart
                    Me.ServiceAutoRestartCount = DatabaseConfigurationSettings.ServiceAutoRestartCount
                    Me.ServiceAutoRestartMax = DatabaseConfigurationSettings.ServiceAutoRestartMax
                    ' Built only after every property has been assigned, because
                    ' GenerateConnectionString reads them.
                    FendeTix.DranoTro.Components.Data.DataManagement.DataConnectionString = GenerateConnectionString()
                    FendeTix.DranoTro.Components.Data.DataManagement.DataProvider = Me.DatabaseProvider
                    FendeTix.DranoTro.Components.Data.DataManagement.CurrentDataMode = TheDataMode.Database
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes the same eleven settings that ConfigurationLoad reads, and returns the result of
    ''' SaveConfiguration. DatabaseManagementMode is not part of the file. Any exception returns
    ''' False.
    ''' </summary>
    Public Function ConfigurationSave() As Boolean
        Try
            Dim ConfigSettings As New DatabaseConfigurationSettings
            ConfigSettings.DatabaseAuthenticationType = Me.DatabaseAuthenticationType
            ConfigSettings.DatabaseProvider = Me.DatabaseProvider
            ConfigSettings.DatabaseType = Me.DatabaseType
            ConfigSettings.DatabaseName = Me.DatabaseName
            ConfigSettings.DatabaseServer = Me.DatabaseServer
            ConfigSettings.DatabaseDataReaderAlgorithm = Me.DatabaseDataReaderAlgorithm
            ConfigSettings.DatabaseUsername = Me.DatabaseUsername
            ConfigSettings.DatabasePassword = Me.DatabasePassword
            ConfigSettings.ServiceAutoRestart = Me.ServiceAutoRestart
            ConfigSettings.ServiceAutoRestartCount = Me.ServiceAutoRestartCount
            ConfigSettings.ServiceAutoRestartMax = Me.ServiceAutoRestartMax
            Return ConfigSettings.SaveConfiguration
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

End Class
End Namespace
