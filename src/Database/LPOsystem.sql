-- LPOsystem database: the tables and columns the program reads and writes (T-SQL).

CREATE TABLE dbo.CompanyProfile (
    Company_ID int IDENTITY(1,1) PRIMARY KEY,
    CompanyName nvarchar(200),
    CompanyLogo image,
    CompanyPre nvarchar(50),
    CompanyPreauto int,
    CompanyAdd nvarchar(500),
    CompanyPhone nvarchar(50),
    CompanyEmail nvarchar(200),
    CompanyFaxNo nvarchar(50)
);
GO

CREATE TABLE dbo.ApplicationUser (
    USER_ID nvarchar(50) PRIMARY KEY,
    Firstname nvarchar(100),
    Lastname nvarchar(100),
    Password nvarchar(100),
    UserType nvarchar(20) -- Admin, Manager, User or Finance
);
GO

INSERT INTO dbo.ApplicationUser (USER_ID, Firstname, Lastname, Password, UserType)
VALUES ('admin', 'System', 'Admin', 'admin', 'Admin');
GO

CREATE TABLE dbo.Customer (
    VendorID int IDENTITY(1,1) PRIMARY KEY,
    VendorName nvarchar(200),
    CompanyID int
);
GO

CREATE TABLE dbo.Invoice (
    InvoiceID int IDENTITY(1,1) PRIMARY KEY,
    LPOPFX nvarchar(50),
    CompanyID int,
    VendorID int,
    USER_ID nvarchar(50),
    Startdate datetime,
    Enddate datetime,
    Createdate datetime,
    Totalprice float,
    UserName nvarchar(200),
    LPOStatus nvarchar(20),
    Paymenttype nvarchar(50),
    ApprovedName nvarchar(200),
    ProjectsName nvarchar(200),
    Attachment nvarchar(500),
    Quotationref nvarchar(100),
    Comments nvarchar(max),
    DeclinedorCompletedName nvarchar(200),
    notification nvarchar(10)
);
GO

CREATE TABLE dbo.PaymentStore (
    FileId int IDENTITY(1,1) PRIMARY KEY,
    LPOPFX nvarchar(50),
    Paymentcomment nvarchar(max),
    Paymentdisciption nvarchar(max),
    Paymentpercentage float,
    Paymentamount float,
    ApprovedUsername nvarchar(200),
    PaymentStatus nvarchar(20),
    FileName nvarchar(260),
    FileType nvarchar(20),
    ImageData varbinary(max),
    AddedOn datetime,
    notification nvarchar(10)
);
GO

CREATE TABLE dbo.FileStore (
    FileId int IDENTITY(1,1) PRIMARY KEY,
    LPOPFX nvarchar(50),
    FileName nvarchar(260),
    FileType nvarchar(20),
    ImageData varbinary(max),
    AddedOn datetime
);
GO
