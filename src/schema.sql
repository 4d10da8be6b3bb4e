CREATE DATABASE IF NOT EXISTS dis_reading;
USE dis_reading;

CREATE TABLE IF NOT EXISTS reading (
  reading_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  factory_id VARCHAR(20),
  stack_id VARCHAR(20),
  read_date DATE,
  read_time TIME,
  total_pm DOUBLE,
  so2 DOUBLE,
  no2 DOUBLE,
  hcl DOUBLE,
  hf DOUBLE,
  co DOUBLE,
  co2 DOUBLE,
  o2 DOUBLE,
  nmvoc DOUBLE,
  opacity DOUBLE
);

CREATE TABLE IF NOT EXISTS reading_log (
  reading_id INT,
  factory_id VARCHAR(20),
  stack_id VARCHAR(20),
  read_date DATE,
  read_time TIME,
  so2 VARCHAR(20),
  no2 VARCHAR(20),
  co VARCHAR(20),
  co2 VARCHAR(20),
  hcl VARCHAR(20),
  hf VARCHAR(20),
  o2 VARCHAR(20),
  nmvoc VARCHAR(20),
  total_pm VARCHAR(20),
  opacity VARCHAR(20),
  log_timeCreated DATETIME,
  log_error TEXT
);
