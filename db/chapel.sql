-- CHAPEL's database: the states, and the list of congregations (clist). DataGridView1_Click
-- reads clist's columns by position, so their order matters: the first phone is column 7, the
-- second 8 and the website 10, counting from 0.
CREATE TABLE IF NOT EXISTS `states` (
  `st` CHAR(2) NOT NULL PRIMARY KEY,
  `state` VARCHAR(40) NOT NULL
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS `clist` (
  `church_id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `church_name` VARCHAR(200) NOT NULL,
  `church_denomination` VARCHAR(100),
  `church_address` VARCHAR(200),
  `church_city` VARCHAR(100) NOT NULL,
  `church_state` CHAR(2) NOT NULL,
  `church_zip` VARCHAR(10),
  `church_phone1` VARCHAR(20),
  `church_phone2` VARCHAR(20),
  `church_email` VARCHAR(100),
  `church_website` VARCHAR(200),
  KEY (`church_state`, `church_city`)
) DEFAULT CHARSET=utf8mb4;

REPLACE INTO `states` (`st`, `state`) VALUES
('AL','Alabama'),('AK','Alaska'),('AZ','Arizona'),('AR','Arkansas'),('CA','California'),
('CO','Colorado'),('CT','Connecticut'),('DE','Delaware'),('DC','District of Columbia'),
('FL','Florida'),('GA','Georgia'),('HI','Hawaii'),('ID','Idaho'),('IL','Illinois'),
('IN','Indiana'),('IA','Iowa'),('KS','Kansas'),('KY','Kentucky'),('LA','Louisiana'),
('ME','Maine'),('MD','Maryland'),('MA','Massachusetts'),('MI','Michigan'),('MN','Minnesota'),
('MS','Mississippi'),('MO','Missouri'),('MT','Montana'),('NE','Nebraska'),('NV','Nevada'),
('NH','New Hampshire'),('NJ','New Jersey'),('NM','New Mexico'),('NY','New York'),
('NC','North Carolina'),('ND','North Dakota'),('OH','Ohio'),('OK','Oklahoma'),('OR','Oregon'),
('PA','Pennsylvania'),('RI','Rhode Island'),('SC','South Carolina'),('SD','South Dakota'),
('TN','Tennessee'),('TX','Texas'),('UT','Utah'),('VT','Vermont'),('VA','Virginia'),
('WA','Washington'),('WV','West Virginia'),('WI','Wisconsin'),('WY','Wyoming');
