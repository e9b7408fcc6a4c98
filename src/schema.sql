-- Tables that the gate-pass screens read and write (MySQL dialect, MariaDB).
-- Voucher headers: GRN, GDN and GP documents, one row per voucher of a branch.
create table if not exists glmast (
  brancode int not null,
  vochtype varchar(10) not null,
  vochno varchar(20) not null,
  vochdate date,
  corrcode varchar(15),
  refno varchar(25),
  refdate date,
  remarks varchar(100),
  gpasstype char(1),
  gpassuser varchar(25),
  returnable int,
  gpstatus int default 0,
  gpassreturned int default 0,
  gpassretuser varchar(20),
  returndate varchar(30),
  iscancel int,
  footer1 varchar(100), footer2 varchar(100), footer3 varchar(100), footer4 varchar(100), footer5 varchar(100),
  primary key (brancode, vochtype, vochno)
);
-- Voucher item lines.
create table if not exists ictran (
  brancode int not null,
  vochtype varchar(10) not null,
  vochno varchar(20) not null,
  tranno int not null,
  locacode varchar(10),
  itemcode varchar(20),
  serialno varchar(50),
  qty decimal(18,4),
  rate decimal(18,4),
  amount decimal(18,2),
  discpct decimal(18,4),
  discamnt decimal(18,2),
  staxpct decimal(18,4),
  staxamnt decimal(18,2),
  netamnt decimal(18,2),
  primary key (brancode, vochtype, vochno, tranno)
);
-- Accounts (parties).
create table if not exists glaccts (
  acctcode varchar(15) primary key,
  acctdesc varchar(100),
  address varchar(200),
  telno varchar(50),
  strno varchar(50),
  ctrldetl int,
  inactive int,
  iscancel int
);
-- Items.
create table if not exists icitems (
  itemcode varchar(20) primary key,
  itemdesc varchar(100),
  pkngunit varchar(20),
  packsize varchar(25),
  cost_price decimal(18,4),
  inactive int,
  iscancel int
);
-- Locations (material centers).
create table if not exists icloca (
  locacode varchar(10) primary key,
  locadesc varchar(100),
  inactive int,
  iscancel int
);
