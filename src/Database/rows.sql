-- The rows the program needs in its base database (version 0), loaded after tables.sql by stubs/sqlserver/start.sh.
-- Later updates select from them (key groups by name and number, keys by id, states by abbreviation, fee inputs by
-- code), and login needs an active user with a department (the administrator, empty password, as update 3 leaves
-- every password). There is no licence key: LicenseKeys comes with update 13 and stays empty.

-- Security: key groups 2 and 5 are named by number in updates 65 and 169.
INSERT INTO [KeyGroups] ([KeyGroupID], [GroupName]) VALUES (1, 'Documents'), (2, 'Maintenance'), (3, 'Receipting'), (4, 'Security'), (5, 'Customers');
INSERT INTO [Keys] ([KeyID], [KeyName], [Description], [Warning], [KeyGroupID]) VALUES
  ('doc_add', 'Add Documents', '', 0, 1),
  ('doc_edit', 'Edit Documents', '', 0, 1),
  ('doc_delete', 'Delete Documents', '', 1, 1),
  ('doc_mod_inst', 'Change Instruments', '', 0, 1),
  ('rec_add', 'Add Receipts', '', 0, 3),
  ('rec_edit', 'Edit Receipts', '', 0, 3),
  ('rec_void', 'Void Receipts', '', 1, 3),
  ('poa_add', 'Add Prepaid Accounts', '', 0, 3),
  ('poa_void', 'Void Prepaid Accounts', '', 1, 3),
  ('x_userman', 'Manage Users', '', 0, 4),
  ('user_add', 'Add Users', '', 0, 4),
  ('user_edit', 'Edit Users', '', 0, 4),
  ('user_delete', 'Delete Users', '', 1, 4),
  ('cust_access', 'Customers', '', 0, 5);
INSERT INTO [Roles] ([RoleID], [RoleName], [Description]) VALUES (1, 'Administrators', 'Every right');
INSERT INTO [RoleKeys] ([KeyID], [RoleID]) SELECT [KeyID], 1 FROM [Keys];

-- The administrator and the office's first department.
INSERT INTO [Departments] ([DeptID], [DeptName], [UseAutoNumber], [DocNumberPrefix], [DocNumberLength], [NextAvailNumber], [Active])
  VALUES (1, 'Recorder', 0, '', 0, 1, 1);
INSERT INTO [Users] ([UserID], [UserName], [FullName], [Password], [CashDrawerID], [Active], [Internal])
  VALUES (1, 'admin', 'Administrator', '', 0, 1, 0);
INSERT INTO [UserDept] ([UserID], [DeptID], [Default]) VALUES (1, 1, 1);
INSERT INTO [UserRoles] ([UserID], [RoleID]) VALUES (1, 1);

-- Fee inputs that update 4 and update 120 change by code.
INSERT INTO [FeeInputs] ([Name], [Code], [Type], [InternalType], [SortOrder]) VALUES
  ('Pages', '[pages]', 'n', '', 10),
  ('Consideration', '[consideration]', 'n', '', 20),
  ('Plats', '[plats]', 'n', '', 110),
  ('Non-Standard Pages', '[nonstandard]', 'n', '', 130),
  ('Amount', '[Amount]', 'n', '', 150);

-- States by abbreviation (updates 88, 129 and 148 complete them; countries follow from 53 on).
INSERT INTO [States] ([StateID], [Abbreviation]) VALUES
  (1, 'AL'),
  (2, 'AK'),
  (3, 'AZ'),
  (4, 'AR'),
  (5, 'CA'),
  (6, 'CO'),
  (7, 'CT'),
  (8, 'DE'),
  (9, 'FL'),
  (10, 'GA'),
  (11, 'HI'),
  (12, 'ID'),
  (13, 'IL'),
  (14, 'IN'),
  (15, 'IA'),
  (16, 'KS'),
  (17, 'KY'),
  (18, 'LA'),
  (19, 'ME'),
  (20, 'MD'),
  (21, 'MA'),
  (22, 'MI'),
  (23, 'MN'),
  (24, 'MS'),
  (25, 'MO'),
  (26, 'MT'),
  (27, 'NE'),
  (28, 'NV'),
  (29, 'NH'),
  (30, 'NJ'),
  (31, 'NM'),
  (32, 'NY'),
  (33, 'NC'),
  (34, 'ND'),
  (35, 'OH'),
  (36, 'OK'),
  (37, 'OR'),
  (38, 'PA'),
  (39, 'RI'),
  (40, 'SC'),
  (41, 'SD'),
  (42, 'TN'),
  (43, 'TX'),
  (44, 'UT'),
  (45, 'VT'),
  (46, 'VA'),
  (47, 'WA'),
  (48, 'WV'),
  (49, 'WI'),
  (50, 'WY');
