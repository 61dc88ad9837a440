-- Sample rows of AutoFilePlus_full.mdb (schema.sql first): one vehicle with fuel, trip, service,
-- reminder and memo records, and the master list entries they name. Keys are built as the code
-- builds them (MainForm.Save.vb cmdNewSave_Click): VehID from assign_ID; fuel VehID-invOdo(odo)+date,
-- trip adds HH:mm, service adds CreateKey(service); reminder VehID~000000-padded miles+date+
-- CreateKey(service); master keys CreateKey(text). The reminders are not due yet, so the program
-- opens without its reminder dialog.
INSERT INTO AutoFileVeh VALUES (0,0,'Family Sedan','20250104093015p','2019','Ford','Focus',22500,
 '1FADP3F20KL000001','ABC 123','Regular','5W-30','P215/55R16','Bought used in January 2025.','');
INSERT INTO AutoFileFuel VALUES
 (0,0,'20250104093015p-9978299.920250105','20250105',21700,310,1,10.8,24.84,2.3,'','Regular','Corner Gas','Cash','Commute','Personal',''),
 (0,0,'20250104093015p-9977989.920250119','20250119',22010,310,1,10.9,26.16,2.4,'','Regular','Corner Gas','Credit Card','Commute','Personal',''),
 (0,0,'20250104093015p-9977664.920250202','20250202',22335,325,1,11.1,27.2,2.45,'','Premium','Corner Gas','Credit Card','Business','Work','Long highway run.');
INSERT INTO AutoFileTrip VALUES
 (0,0,'20250104093015p-9978199.92025011008:15','20250110','08:15','20250110','09:05','0:50',21800,21842,42,'Head Office','Business','Work','Client Meeting',''),
 (0,0,'20250104093015p-9977899.92025012513:30','20250125','13:30','20250125','15:00','1:30',22100,22165,65,'Lake Cabin','Personal','Personal','Vacation','');
INSERT INTO AutoFileSDat VALUES
 (0,0,'20250104093015p-9978299.920250105tire rotation','Tire Rotation','20250105',21700,'0',20,0,20,0,'Maintenance','Quick Lube','Cash','Rotate and balance',''),
 (0,0,'20250104093015p-9977664.920250202oil change','Oil Change','20250202',22335,'0',39.95,24.95,15,0,'Maintenance','Quick Lube','Credit Card','Oil and filter','5W-30 synthetic');
INSERT INTO AutoFileSRem VALUES
 (0,0,'20250104093015p~025335oil change','Oil Change','',25335),
 (0,0,'20250104093015p~027700tire rotation','Tire Rotation','',27700);
INSERT INTO AutoFileSTyp VALUES
 (0,0,'oil change','Oil Change','1','3000','0','','months','actual',''),
 (0,0,'tire rotation','Tire Rotation','1','6000','0','','months','actual',''),
 (0,0,'inspection','Inspection','0','','1','12','months','scheduled','Annual safety inspection');
INSERT INTO AutoFileMemo VALUES
 (0,0,'Insurance','Policy renews every March.'),
 (0,0,'Tires','All-season tires fitted January 2025.');
INSERT INTO AutoFileFTyp VALUES (0,0,'premium','Premium'), (0,0,'regular','Regular');
INSERT INTO AutoFileOil VALUES (0,0,'5w-30','5W-30');
INSERT INTO AutoFilePmt VALUES (0,0,'cash','Cash'), (0,0,'credit card','Credit Card');
INSERT INTO AutoFileCat VALUES (0,0,'business','Business'), (0,0,'commute','Commute'), (0,0,'maintenance','Maintenance'), (0,0,'personal','Personal');
INSERT INTO AutoFileWhy VALUES (0,0,'client meeting','Client Meeting'), (0,0,'vacation','Vacation');
INSERT INTO AutoFileVend VALUES (0,0,'corner gas','Corner Gas','555-0100','12 Main Street',''), (0,0,'quick lube','Quick Lube','555-0150','80 Station Road','');
INSERT INTO AutoFileFor VALUES (0,0,'personal','Personal','','',''), (0,0,'work','Work','','','');
INSERT INTO AutoFileDest VALUES (0,0,'head office','Head Office','555-0123','1 Market Square',''), (0,0,'lake cabin','Lake Cabin','','','');
