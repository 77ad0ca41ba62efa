-- db/schema.sql: the WIC database. The SQL Server stand-in (stubs/SqlServer, SqlServerStandIn.exe) makes a
-- database file from this script when the file is missing. T-SQL table definitions that SQLite also takes; the
-- stand-in compares text columns without regard to case, as SQL Server's default collation does.
-- One table per TableName of the FieldMappings classes, with the columns, types and keys of the mapping.

-- SEQNUMBERS: the key table GetNextValue draws from; one row per KeyCode holding the last number handed out
-- (041 Mapping/SequenceNumberMapping.vb; it has no audit columns).
CREATE TABLE SEQNUMBERS (
    KEYCODE varchar(30) NOT NULL PRIMARY KEY,
    LASTNUMBERUSED int NOT NULL DEFAULT 0
);

-- Address (046 WIC/Common/Mapping/AddressMapping.vb); AddressID comes from GetNextValue 'Address'.
CREATE TABLE Address (
    AddressID int NOT NULL PRIMARY KEY,
    Address1 varchar(50) NULL,
    Address2 varchar(50) NULL,
    City varchar(30) NULL,
    StateCd varchar(2) NULL,
    ZIPCode varchar(9) NULL,
    CreateUserID varchar(20) NULL,
    CreateDtTm datetime NULL,
    ModifyUserID varchar(20) NULL,
    ModifyDtTm datetime NULL
);

-- STATEBUSINESSRULES (053 RALRIVEL/LocalCache/Mapping/StateBusinessRuleMapping.vb): the state's business rules,
-- read by WIC.LocalCache.BusinessRules by CATEGORYID.
CREATE TABLE STATEBUSINESSRULES (
    CATEGORYID varchar(50) NOT NULL PRIMARY KEY,
    VALUE varchar(255) NULL,
    DESCRIPTION varchar(255) NULL
);

-- INVENTORY, INVENTORYCONSIGNED, INVENTORYCONSIGNEDTRANS (051 WIC/Inventory/Mapping): breastfeeding equipment stock,
-- what is consigned to each location, and each consignment.
CREATE TABLE INVENTORY (
    INVENTORYID int NOT NULL PRIMARY KEY,
    PRODUCTID int NULL,
    MANAGEINVENTORYQTY varchar(1) NULL,
    QUANTITYINSTOCK int NULL,
    REORDERPOINT int NULL,
    INVENTORYCAPACITY int NULL,
    ISTRACKED varchar(1) NULL,
    CREATEUSERID varchar(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID varchar(20) NULL,
    MODIFYDTTM datetime NULL
);

CREATE TABLE INVENTORYCONSIGNED (
    INVENTORYID int NOT NULL,
    INVENTORYLOCATIONID int NOT NULL,
    QUANTITY int NULL,
    CREATEUSERID char(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID char(20) NULL,
    MODIFYDTTM datetime NULL,
    PRIMARY KEY (INVENTORYID, INVENTORYLOCATIONID)
);

CREATE TABLE INVENTORYCONSIGNEDTRANS (
    INVENTORYCONSIGNEDTRANSID int NOT NULL PRIMARY KEY,
    INVENTORYID int NULL,
    INVENTORYLOCATIONID int NULL,
    CONSIGNEDDTTM datetime NULL,
    QUANTITY int NULL,
    CREATEUSERID char(20) NULL,
    CREATEDTTM datetime NULL,
    MODIFYUSERID char(20) NULL,
    MODIFYDTTM datetime NULL
);
