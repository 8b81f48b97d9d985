create table glmast2627 (
    prtyname varchar(100),
    telno varchar(50),
    address varchar(250),
    iscancel int,
    brancode int,
    vochdate datetime
);
