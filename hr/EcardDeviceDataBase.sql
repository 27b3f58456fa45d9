-- The attendance terminals this client knows (table KQ_MacInfo of EcardDeviceDataBase.mdb).
create table KQ_MacInfo (
    cid integer primary key autoincrement,
    vMacSn varchar(12),
    iConnType varchar(20),
    vCom varchar(8),
    VIP varchar(15)
);
