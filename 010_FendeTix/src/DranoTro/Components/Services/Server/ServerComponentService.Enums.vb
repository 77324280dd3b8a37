Imports System.Xml.Serialization

Namespace DranoTro.Components.Services.Server

    ' The proxy's copies of the server's enums. They keep the root enums' members in the same order,
    ' so a CType between the two keeps the value, and they travel by name as the server's own types.

    <SoapType([Namespace]:="http://schemas.microsoft.com/clr/nsassem/FendeTix/DranoTro.Components")> _
    Public Enum TheObjectType
        WorkOrder
        Department
        Company
        User
        Location
        Asset
        Bulletin
        KnowledgeBase
        Product
        UserDefinedField
        Correspondence
        FollowUp
        WorkOrderCategory
        WorkOrderTechnician
        WorkOrderNote
        WorkOrderAsset
        ProductType
        WorkOrderStatus
        Vendor
        Administrator
        Customer
        Staff
        Technician
        Statistic
        KnowledgeBaseCategory
        Attachment
        Log
        Folder
        Other
        All
        Everyone
        AUD_TRANS
        ProductDepartment
        ProductLocation
        UserMachine
        Search
        Group
        IA
        CMCategory
        None
        Knowledge_Base_Configuration
        Item
        Element
        Product_Serial_Number
        Document
        CustomObjects
        User_Login
        Technicians
    End Enum

    <SoapType([Namespace]:="http://schemas.microsoft.com/clr/nsassem/FendeTix/DranoTro.Components")> _
    Public Enum TheFolderType
        Folder
        Users
        WorkOrders
        Asset
        Company
        KnowledgeBase
        Bulletins
        FollowUps
        Products
        None
        Custom
        ROOT
        Invoice
        cFolder_Clients
        cOutputQueue
        FileFolder
        HomeFolder
        SearchFolder
        WorkOrder_Assigned
        WorkOrder_Unassigned
        WorkOrder_Overdue
        WorkOrder_Completed
        WorkOrder_Open
        RosettaStone
        Search
        PDFOutput
        Schedule
        Trash
        Database
        PublicFolder
        MainFolder
        AssetInformation
    End Enum

End Namespace
