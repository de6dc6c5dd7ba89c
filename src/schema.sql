-- The database, user and view that App.config and frmMember read; load it as the server's root.
CREATE DATABASE IF NOT EXISTS membercard;
CREATE USER IF NOT EXISTS 'membercard'@'localhost' IDENTIFIED BY 'membercard';
GRANT ALL ON membercard.* TO 'membercard'@'localhost';
USE membercard;

CREATE TABLE IF NOT EXISTS customer (
  cust_no VARCHAR(20) NOT NULL PRIMARY KEY,
  member_no VARCHAR(20) NULL,
  cust_nama VARCHAR(100) NOT NULL,
  cust_alamat VARCHAR(200) NULL,
  cust_telprumah VARCHAR(30) NULL,
  cust_aktif VARCHAR(10) NOT NULL DEFAULT 'Aktif'
);

CREATE OR REPLACE VIEW vu_customer AS
  SELECT member_no, cust_no, cust_nama, cust_alamat, cust_telprumah, cust_aktif FROM customer;
