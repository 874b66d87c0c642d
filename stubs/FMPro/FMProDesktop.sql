-- Stand-in for a Field Manager PRO data file: that program's own data is not to be had here.
-- This script lays out the tables and columns the import (mgrFMPro in 003_MELRAREN) reads, in
-- SQL Server Compact's dialect, with a small sample farm: one crop, its units, a harvest, a sale
-- and an inventory adjustment. Run it statement by statement (each ends with a semicolon at the
-- end of a line) on a new data file, through SqlCeEngine.CreateDatabase and SqlCeCommand, or,
-- as the SqlServerCe replacement keeps its files in SQLite, with: sqlite3 FILE < FMProDesktop.sql
-- Ids are 36-character GUID text; UnitType 1 is area, 2 volume, 3 weight; a unit's
-- ConversionFactor is how many of its ConversionFactorUnitID make one of it (empty on a base
-- unit); sale prices are per unit of AmountUnitID.

CREATE TABLE [DatabaseInformation] ([DatabaseID] nvarchar(36) NOT NULL, [Version] int NOT NULL);

CREATE TABLE [Preferences] ([SaleDeduction1] nvarchar(50), [SaleDeduction2] nvarchar(50), [SaleDeduction3] nvarchar(50), [SaleDeduction4] nvarchar(50), [SaleDeduction5] nvarchar(50), [SaleDeduction6] nvarchar(50), [SaleRebate1] nvarchar(50), [SaleRebate2] nvarchar(50));

CREATE TABLE [Units] ([RowID] nvarchar(36) NOT NULL, [UnitID] nvarchar(36) NOT NULL, [UnitName] nvarchar(50) NOT NULL, [Abbreviation] nvarchar(20) NOT NULL, [UnitType] int NOT NULL, [ConversionFactor] numeric(19,8) NOT NULL, [ConversionFactorUnitID] nvarchar(36), [IsEditable] bit NOT NULL);

CREATE TABLE [UnitConversions] ([RowID] nvarchar(36) NOT NULL, [UnitIDFrom] nvarchar(36) NOT NULL, [UnitIDTo] nvarchar(36) NOT NULL, [ConversionFactor] numeric(19,8) NOT NULL);

CREATE TABLE [Crops] ([RowID] nvarchar(36) NOT NULL, [CropID] nvarchar(36) NOT NULL, [CropName] nvarchar(50) NOT NULL, [Variety] nvarchar(50), [InventoryUnitID] nvarchar(36), [HarvestWeight] numeric(19,4), [HarvestWeightUnitID1] nvarchar(36), [HarvestWeightUnitID2] nvarchar(36), [Notes] ntext);

CREATE TABLE [Harvests] ([RowID] nvarchar(36) NOT NULL, [HarvestID] nvarchar(36) NOT NULL, [CropYearID] nvarchar(36), [CropID] nvarchar(36) NOT NULL, [DateCreated] datetime, [DateStarted] datetime NOT NULL, [DateStopped] datetime, [Amount] numeric(19,4) NOT NULL, [AmountUnitID] nvarchar(36) NOT NULL);

CREATE TABLE [Sales] ([RowID] nvarchar(36) NOT NULL, [SaleID] nvarchar(36) NOT NULL, [CropYearID] nvarchar(36), [CropID] nvarchar(36) NOT NULL, [DateCreated] datetime NOT NULL, [SupplierName] nvarchar(100), [Grade] nvarchar(50), [Document] nvarchar(50), [Notes] ntext, [AmountUnitID] nvarchar(36) NOT NULL, [GrossAmount] numeric(19,4) NOT NULL, [ShrinkageAmount] numeric(19,4) NOT NULL, [DockageAmount] numeric(19,4) NOT NULL, [OtherReductionsAmount] numeric(19,4) NOT NULL, [InitialPrice] numeric(19,4) NOT NULL, [Deduction1Price] numeric(19,4) NOT NULL, [Deduction2Price] numeric(19,4) NOT NULL, [Deduction3Price] numeric(19,4) NOT NULL, [Deduction4Price] numeric(19,4) NOT NULL, [Deduction5Price] numeric(19,4) NOT NULL, [Deduction6Price] numeric(19,4) NOT NULL, [Rebate1Price] numeric(19,4) NOT NULL, [Rebate2Price] numeric(19,4) NOT NULL, [AdjustmentPrice] numeric(19,4) NOT NULL);

CREATE TABLE [Adjustments] ([RowID] nvarchar(36) NOT NULL, [AdjustmentID] nvarchar(36) NOT NULL, [CropID] nvarchar(36) NOT NULL, [CropYearID] nvarchar(36), [TransactionDate] datetime NOT NULL, [DateCreated] datetime, [Description] nvarchar(100), [Amount] numeric(19,4) NOT NULL, [AmountUnitID] nvarchar(36) NOT NULL, [Notes] ntext);

INSERT INTO [DatabaseInformation] ([DatabaseID], [Version]) VALUES ('5bca45a4-98ae-48bf-8f55-c90c72b0813a', 201501);

INSERT INTO [Preferences] ([SaleDeduction1], [SaleDeduction2], [SaleDeduction3], [SaleDeduction4], [SaleDeduction5], [SaleDeduction6], [SaleRebate1], [SaleRebate2]) VALUES ('Check-off', 'Freight', '', '', '', '', 'Protein premium', '');

INSERT INTO [Units] ([RowID], [UnitID], [UnitName], [Abbreviation], [UnitType], [ConversionFactor], [ConversionFactorUnitID], [IsEditable]) VALUES ('61873deb-77e0-4880-815d-6498d9d2ff79', '0b0f31de-c966-4a96-8a71-f360b0a2da5b', 'Bushels', 'bu', 2, 1, NULL, 0);
INSERT INTO [Units] ([RowID], [UnitID], [UnitName], [Abbreviation], [UnitType], [ConversionFactor], [ConversionFactorUnitID], [IsEditable]) VALUES ('63c74641-f86e-480d-aff3-30bb13ec60ba', '66c80b0c-be91-4631-8322-85dec384d851', 'Pounds', 'lb', 3, 1, NULL, 0);
INSERT INTO [Units] ([RowID], [UnitID], [UnitName], [Abbreviation], [UnitType], [ConversionFactor], [ConversionFactorUnitID], [IsEditable]) VALUES ('61f49363-b5cd-4aa3-983e-fbbfd2805f82', 'eeaaa75a-1440-4b2d-8f63-41b3e84effca', 'Kilograms', 'kg', 3, 2.20462262, '66c80b0c-be91-4631-8322-85dec384d851', 0);
INSERT INTO [Units] ([RowID], [UnitID], [UnitName], [Abbreviation], [UnitType], [ConversionFactor], [ConversionFactorUnitID], [IsEditable]) VALUES ('e9cc1753-b949-4cf1-8da3-7873475cf3c8', 'ab43fefc-ae5c-4a63-a4a7-5689174cf150', 'Tonnes', 't', 3, 1000, 'eeaaa75a-1440-4b2d-8f63-41b3e84effca', 0);
INSERT INTO [Units] ([RowID], [UnitID], [UnitName], [Abbreviation], [UnitType], [ConversionFactor], [ConversionFactorUnitID], [IsEditable]) VALUES ('40f9da90-09ec-4ab5-89de-06cd47a18044', '95f38dfa-8485-432f-ba52-16bbaca7be80', 'Acres', 'ac', 1, 1, NULL, 0);

INSERT INTO [UnitConversions] ([RowID], [UnitIDFrom], [UnitIDTo], [ConversionFactor]) VALUES ('1529dd84-c338-45b7-bb3b-7808e27e4400', 'ab43fefc-ae5c-4a63-a4a7-5689174cf150', '66c80b0c-be91-4631-8322-85dec384d851', 2204.62262);

INSERT INTO [Crops] ([RowID], [CropID], [CropName], [Variety], [InventoryUnitID], [HarvestWeight], [HarvestWeightUnitID1], [HarvestWeightUnitID2], [Notes]) VALUES ('fca9053e-d0b0-4d82-9a89-eee4e221a22c', '345b710f-3ae6-440d-9e1a-9161a821e0c0', 'Wheat', 'CWRS', '0b0f31de-c966-4a96-8a71-f360b0a2da5b', 60, '66c80b0c-be91-4631-8322-85dec384d851', '0b0f31de-c966-4a96-8a71-f360b0a2da5b', '');

INSERT INTO [Harvests] ([RowID], [HarvestID], [CropYearID], [CropID], [DateCreated], [DateStarted], [DateStopped], [Amount], [AmountUnitID]) VALUES ('69ffa86a-7dc9-4064-be8b-de42daedc41a', 'H-2025-01', NULL, '345b710f-3ae6-440d-9e1a-9161a821e0c0', '2025/08/20', '2025/08/20', '2025/08/24', 5000, '0b0f31de-c966-4a96-8a71-f360b0a2da5b');

INSERT INTO [Sales] ([RowID], [SaleID], [CropYearID], [CropID], [DateCreated], [SupplierName], [Grade], [Document], [Notes], [AmountUnitID], [GrossAmount], [ShrinkageAmount], [DockageAmount], [OtherReductionsAmount], [InitialPrice], [Deduction1Price], [Deduction2Price], [Deduction3Price], [Deduction4Price], [Deduction5Price], [Deduction6Price], [Rebate1Price], [Rebate2Price], [AdjustmentPrice]) VALUES ('cf272d7a-d64c-4dd2-8a1f-f2a2cd4ca4a3', 'S-2025-01', NULL, '345b710f-3ae6-440d-9e1a-9161a821e0c0', '2025/10/15', 'Prairie Terminal', '1 CWRS', 'T-40117', '', '0b0f31de-c966-4a96-8a71-f360b0a2da5b', 1200, 10, 15, 0, 7.5, 0.05, 0.4, 0, 0, 0, 0, 0.2, 0, 0.1);

INSERT INTO [Adjustments] ([RowID], [AdjustmentID], [CropID], [CropYearID], [TransactionDate], [DateCreated], [Description], [Amount], [AmountUnitID], [Notes]) VALUES ('b2e4c6a8-0f1d-4c3b-9a57-6e8d2f1a4b90', 'A-2025-01', '345b710f-3ae6-440d-9e1a-9161a821e0c0', NULL, '2025/11/30', '2025/11/30', 'Spoilage', -50, '0b0f31de-c966-4a96-8a71-f360b0a2da5b', '');
