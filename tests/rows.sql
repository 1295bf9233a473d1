-- A few congregations for the tests and for trying CHAPEL: two states, several cities, zip codes
-- and area codes, a website on some rows and not on others, names with an apostrophe, a ZIP+4
-- zip code and an address with a comma.
DELETE FROM `clist`;
INSERT INTO `clist` VALUES
(1,'St. Paul''s Lutheran Church','Lutheran','100 Main St','Springfield','IL','62701-1234','2175550101','','office@stpauls.example','http://stpauls.example/'),
(2,'Grace Baptist Church','Baptist','200 Oak St','Springfield','IL','62704','2175550102','','',''),
(3,'Cornerstone Chapel','Nondenominational','300 Elm St, Suite 2','Springfield','IL','62704','','3125550103','',NULL),
(4,'First Methodist Church','Methodist','400 State St','Chicago','IL','60601','3125550104','','','http://firstmethodist.example/'),
(5,'Hill Country Church','Baptist','500 Congress Ave','Austin','TX','78701','','','',''),
(6,'Lake Chapel','Catholic','600 Sherman Ave','Coeur d''Alene','ID','83814','2085550106','','','');
