-- PYXIS database schema (T-SQL), in its plainest working form: the tables, table types and procedures that
-- SYBELIA's PYXIS model update (cmp_pyxis_model_update, frm_GIS_EA_Conversion) and ElvaRen's
-- "Clear Powered Down AMR from PYXIS" use. Batches are separated by GO; the SQL Server stand-in
-- (stubs/SqlServer) runs this script at start, and it runs as is on SQL Server.

-- Model elements, live and staged (the update stages into *_temp_holder, then copies over per substation).
CREATE TABLE tbl_system_model_elements (
    rowid int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID uniqueidentifier NOT NULL,
    mapID varchar(50) NULL,
    modelType varchar(50) NULL,
    parentID uniqueidentifier NULL,
    downStreamPhase varchar(50) NULL,
    X decimal(18,11) NULL,
    Y decimal(18,11) NULL,
    SubstationID varchar(50) NULL,
    Lat decimal(18,11) NULL,
    Long decimal(18,11) NULL,
    Shape geometry NULL
)
GO
CREATE TABLE tbl_system_model_elements_temp_holder (
    rowid int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID uniqueidentifier NOT NULL,
    mapID varchar(50) NULL,
    modelType varchar(50) NULL,
    parentID uniqueidentifier NULL,
    downStreamPhase varchar(50) NULL,
    X decimal(18,11) NULL,
    Y decimal(18,11) NULL,
    SubstationID varchar(50) NULL,
    Lat decimal(18,11) NULL,
    Long decimal(18,11) NULL
)
GO

-- Every element downstream of a device (childID holds the child's ID as text).
CREATE TABLE tbl_element_children_per_element (
    rowid int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    deviceID uniqueidentifier NOT NULL,
    childID varchar(50) NULL,
    SubstationID varchar(50) NULL
)
GO
CREATE TABLE tbl_element_children_per_element_temp_holder (
    rowid int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    deviceID uniqueidentifier NOT NULL,
    childID varchar(50) NULL,
    SubstationID varchar(50) NULL
)
GO

-- Consumer locations.
CREATE TABLE tbl_X_Y_Data (
    rowid decimal(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LocationID nvarchar(50) NULL,
    modelGuidID uniqueidentifier NULL,
    parent_model_element_ID uniqueidentifier NULL,
    X decimal(24,12) NULL,
    Y decimal(24,12) NULL,
    SubstationID varchar(50) NULL,
    Lat decimal(24,11) NULL,
    Long decimal(24,11) NULL,
    Shape geometry NULL
)
GO
CREATE TABLE tbl_X_Y_Data_temp_holder (
    rowid decimal(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LocationID nvarchar(50) NULL,
    modelGuidID uniqueidentifier NULL,
    parent_model_element_ID uniqueidentifier NULL,
    X decimal(24,12) NULL,
    Y decimal(24,12) NULL,
    SubstationID varchar(50) NULL,
    Lat decimal(24,11) NULL,
    Long decimal(24,11) NULL
)
GO

-- Consumers per sectionalizing device and phase.
CREATE TABLE tbl_consumer_count_per_sect_device_per_phase (
    DeviceID uniqueidentifier NOT NULL,
    modelType varchar(50) NULL,
    phase varchar(50) NULL,
    consumerCount int NULL,
    SubstationID varchar(50) NULL
)
GO
CREATE TABLE tbl_consumer_count_per_sect_device_per_phase_temp_holder (
    DeviceID uniqueidentifier NOT NULL,
    modelType varchar(50) NULL,
    phase varchar(50) NULL,
    consumerCount int NULL,
    SubstationID varchar(50) NULL
)
GO

-- Model types that count as sectionalizing devices ('None' rows are ignored).
CREATE TABLE tbl_sectionalizing_devices (
    modelType varchar(50) NOT NULL
)
GO
-- The device types whose downstream elements and consumers the update records (added once; the script may run again).
INSERT INTO tbl_sectionalizing_devices (modelType) SELECT 'Substation' WHERE NOT EXISTS (SELECT 1 FROM tbl_sectionalizing_devices);
INSERT INTO tbl_sectionalizing_devices (modelType) SELECT 'Recloser' WHERE NOT EXISTS (SELECT 1 FROM tbl_sectionalizing_devices WHERE modelType = 'Recloser');
INSERT INTO tbl_sectionalizing_devices (modelType) SELECT 'Fuse' WHERE NOT EXISTS (SELECT 1 FROM tbl_sectionalizing_devices WHERE modelType = 'Fuse');
INSERT INTO tbl_sectionalizing_devices (modelType) SELECT 'Sectionalizer' WHERE NOT EXISTS (SELECT 1 FROM tbl_sectionalizing_devices WHERE modelType = 'Sectionalizer');
INSERT INTO tbl_sectionalizing_devices (modelType) SELECT 'OverCurrentDevice' WHERE NOT EXISTS (SELECT 1 FROM tbl_sectionalizing_devices WHERE modelType = 'OverCurrentDevice');
INSERT INTO tbl_sectionalizing_devices (modelType) SELECT 'Switch' WHERE NOT EXISTS (SELECT 1 FROM tbl_sectionalizing_devices WHERE modelType = 'Switch');
INSERT INTO tbl_sectionalizing_devices (modelType) SELECT 'Transformer' WHERE NOT EXISTS (SELECT 1 FROM tbl_sectionalizing_devices WHERE modelType = 'Transformer');
GO

-- AMR meters reported powered down (ElvaRen clears them all).
CREATE TABLE tbl_pwrd_down_amr_devices (
    rowid int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    MeterNumber varchar(50) NOT NULL,
    PoweredDownTime datetime NULL
)
GO

-- Table types: columns in the order of the DataTables the update sends
-- (Ds_system_model_elements.tbl_system_model_elements, Ds_element_children.tbl_element_children_per_element).
CREATE TYPE SystemElementsTableType AS TABLE (
    ID uniqueidentifier NOT NULL,
    mapID varchar(50) NULL,
    modelType varchar(50) NULL,
    parentID uniqueidentifier NULL,
    downStreamPhase varchar(50) NULL,
    X decimal(18,11) NULL,
    Y decimal(18,11) NULL,
    SubstationID varchar(50) NULL,
    Lat decimal(18,11) NULL,
    Long decimal(18,11) NULL
)
GO
CREATE TYPE ElementChildrenTableType AS TABLE (
    deviceID uniqueidentifier NOT NULL,
    childID varchar(50) NULL,
    SubstationID varchar(50) NULL
)
GO

CREATE PROCEDURE InsertSystemElements
    @ElementsTable SystemElementsTableType READONLY
AS
BEGIN
    SET NOCOUNT ON;
    INSERT INTO tbl_system_model_elements_temp_holder (ID, mapID, modelType, parentID, downStreamPhase, X, Y, SubstationID, Lat, Long)
    SELECT ID, mapID, modelType, parentID, downStreamPhase, X, Y, SubstationID, Lat, Long FROM @ElementsTable;
END
GO

CREATE PROCEDURE InsertElementChildren
    @ChildrenTable ElementChildrenTableType READONLY
AS
BEGIN
    SET NOCOUNT ON;
    INSERT INTO tbl_element_children_per_element_temp_holder (deviceID, childID, SubstationID)
    SELECT deviceID, childID, SubstationID FROM @ChildrenTable;
END
GO

-- Geometry of the live rows from their X/Y coordinates (run after the model has been copied over).
CREATE PROCEDURE CalculateElementGeometry
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE tbl_system_model_elements SET Shape = geometry::Point(X, Y, 0) WHERE X IS NOT NULL AND Y IS NOT NULL;
END
GO

CREATE PROCEDURE CalculateGeometryForXYData
AS
BEGIN
    SET NOCOUNT ON;
    UPDATE tbl_X_Y_Data SET Shape = geometry::Point(X, Y, 0) WHERE X IS NOT NULL AND Y IS NOT NULL;
END
GO
