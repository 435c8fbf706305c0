-- Tables that the customer-wise sales summary, its lookups and its host read.
-- glmast and ictran are year tables: their names end with DLLModule.sYearTag (here 2026).
create table glbranches (brancode int primary key, brandesc varchar(40));
create table glsalesunits (sunitcode int primary key, sunitprefix varchar(10), sunitdesc varchar(40));
create table glaccts (brancode int, acctcode varchar(20), acctdesc varchar(60));
create table icitems (itemcode int primary key, itemdesc varchar(60));
create table glmast2026 (brancode int, vochtype varchar(3), vochno int, corrcode varchar(20), prtyname varchar(60), sunitcode int);
create table ictran2026 (brancode int, vochtype varchar(3), vochno int, vochdate datetime, itemcode int, qty float, amount float, discamnt float, staxamnt float, netamnt float, drcrsign int, iscancel int);
