-- Sample rows for tries and tests. Make a database:
--   sqlite3 x.db < src/Data/AdoMSAccess/Schema.sql && sqlite3 x.db < tests/data/seed.sql
-- Reports: 1 = R101/2023, 2 = R101/2024, 3 = R201/2024 (sparse, with nulls).
-- Reservation R102 has no report at all; R201 has none for 2023.
-- Section ids differ from report ids: statistics 11.., allocations 21.., staffing 31.., needs 41..,
-- training 51.., retirements 61...

INSERT INTO Regions VALUES
('8f1c0b52-3a6d-4e1f-9b2a-0c1d2e3f4a01', 'NW', 'Northwest'),
('8f1c0b52-3a6d-4e1f-9b2a-0c1d2e3f4a02', 'SW', 'Southwest');
INSERT INTO Agencies VALUES
('5b2e7d10-1111-4c2a-8e3f-000000000011', 'NW', 'A10', 'Cedar Agency'),
('5b2e7d10-1111-4c2a-8e3f-000000000012', 'NW', 'A11', 'Alder Agency'),
('5b2e7d10-1111-4c2a-8e3f-000000000021', 'SW', 'A20', 'Mesa Agency');
INSERT INTO Reservations VALUES
('c3a9e4f0-2222-4d3b-9f40-000000000101', 'A10', 'R101', 'Cedar River'),
('c3a9e4f0-2222-4d3b-9f40-000000000102', 'A10', 'R102', 'Bear Creek'),
('c3a9e4f0-2222-4d3b-9f40-000000000111', 'A11', 'R111', 'Alder Flats'),
('c3a9e4f0-2222-4d3b-9f40-000000000201', 'A20', 'R201', 'Red Mesa');
INSERT INTO ReportPeriods VALUES (1, 2023, '2023-03-31 00:00:00'), (2, 2024, '2024-03-29 00:00:00');

INSERT INTO Reports VALUES
(1, 'R101', 1, 'Ann Lee', '555-0101', 'ann.lee@example.org', 1, '2023-03-15 00:00:00', 12.5, 'First report'),
(2, 'R101', 2, 'Ben Cruz', '555-0102', 'ben.cruz@example.org', 0, '2024-03-20 00:00:00', 8.25, 'Second report'),
(3, 'R201', 2, 'Cy Young', NULL, NULL, NULL, NULL, NULL, NULL);

INSERT INTO StatisticsSections VALUES
(11, 1, 1000, 200, 30, 800, 150, 120, 40, 10, 5000.5, 700.25, 300.5, 40.5, 250.5, 240.5, 230.5, 5.5,
 90000, 85000, 300, 500, 6, 12, 24000, 8, 16000, 20, 4000, 60, 70, 80, 3, 4, 5, 6, 45.5, 2, 1),
(12, 2, 1100, 210, 31, 810, 151, 121, 41, 11, 5100.5, 710.25, 310.5, 41.5, 260.5, 250.5, 240.5, 6.5,
 91000, 86000, 310, 510, 7, 13, 25000, 9, 17000, 21, 4100, 61, 71, 81, 4, 5, 6, 7, 46.5, 3, 2),
(13, 3, 500, NULL, 0, 400, 100, 50, 20, 5, 900.5, NULL, 50.5, 10.5, 20.5, 20.5, 20.5, NULL,
 1000, 900, NULL, 500, 6, 1, 2000, 2, 3000, 4, 500, 6, 7, 8, 1, NULL, 1, 1, 12.5, 1, NULL);

INSERT INTO AllocationsSections VALUES
(21, 1, 100000, 2000, 3000, 4000, 5000, 6000, 7000, 8000, 9000, 10000, 11000, 12000, 13000, 14000, 15000,
 16000, 17000, 18000, 19000, 20000, 21000, 22000, 23000, 24000, 25000, 26000, 27000, 28000, 29000, 30000),
(22, 2, 110000, 2100, 3100, 4100, 5100, 6100, 7100, 8100, 9100, 10100, 11100, 12100, 13100, 14100, 15100,
 16100, 17100, 18100, 19100, 20100, 21100, 22100, 23100, 24100, 25100, 26100, 27100, 28100, 29100, 30100),
(23, 3, 50000, NULL, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25,
 26, 27, NULL);

INSERT INTO StaffTypes VALUES (1, 'Federal'), (2, 'Tribal');
INSERT INTO ProgramFunctions VALUES (1, 'Forest Management'), (2, 'Forest Development'), (3, 'Fire Management');
INSERT INTO SubFunctions VALUES
(1, 1, 'Timber Sales'), (2, 1, 'Inventory and Planning'), (3, 2, 'Reforestation'), (4, 2, 'Thinning'),
(5, 3, 'Preparedness'), (6, 3, 'Fuels Reduction');
INSERT INTO ProgramCategories VALUES (1, 'Silviculture'), (2, 'Timber Cruising'), (3, 'Fire Management');

INSERT INTO StaffingSheets VALUES (31, 1), (32, 2), (33, 3);
INSERT INTO NeedsSheets VALUES (41, 1), (42, 2), (43, 3);
INSERT INTO TrainingSheets VALUES (51, 1), (52, 2), (53, 3);
INSERT INTO RetirementsSheets VALUES (61, 1), (62, 2), (63, 3);

INSERT INTO StaffingSheetDetails VALUES
(301, 31, 1, 1, 2, 1.5, 1, 0.5, 0), (302, 31, 1, 3, 1, 2, 0, 1, 0.5), (303, 31, 2, 1, 3, 2, 1, 2, 1),
(304, 31, 2, 5, 1, 4, 1, 6, 2), (305, 32, 1, 2, 1, 1, 1, 0, 0), (306, 32, 2, 4, 2, 3, 1, 1.5, 0),
(307, 33, 2, 6, 1, NULL, 0, 2, 0);
INSERT INTO NeedsSheetDetails VALUES
(401, 41, 1, 1, 0.5, 0, 0, 25000, 10000, 500, 1), (402, 41, 5, 0, 2, 1, 3, 60000, 0, 1500, 2),
(403, 42, 3, 1.5, 1, 0, 1, 40000, 5000, 0, 1);
INSERT INTO TrainingSheetDetails VALUES
(501, 51, 1, 1, 1, 0, 0, 0, 2), (502, 51, 2, 3, 0, 2, 1, 4, 1), (503, 52, 2, 2, 1, 1, 0, 0, 1);
INSERT INTO RetirementSheetDetails VALUES
(601, 61, 1, 2, 1, 0, 0, 0), (602, 61, 2, 1, 0, 1, 1, 0), (603, 62, 1, 3, 0, 0, 1, 0);

INSERT INTO Justifications VALUES
('0d7e5a3c-4b1f-4a8e-9c2d-6f0e1a2b3c01', 1, 1, 'Harvest volume', 'Two sales carried over from last year.'),
('0d7e5a3c-4b1f-4a8e-9c2d-6f0e1a2b3c02', 1, 2, 'Fire preparedness', 'Engine crew added.'),
('0d7e5a3c-4b1f-4a8e-9c2d-6f0e1a2b3c03', 2, 3, 'Tribal staffing', 'Two seasonal positions filled.');
