-- The wallet's tables, laid out as in eazyWalletDataSet; the build makes eazyWallet.sdf from this.
CREATE TABLE Category (
    Category_ID int NOT NULL PRIMARY KEY,
    Category_Name nvarchar(20)
);
CREATE TABLE Entry (
    Entry_ID int NOT NULL PRIMARY KEY,
    Entry_Title nvarchar(100) NOT NULL,
    Entry_Username nvarchar(200) NOT NULL,
    Entry_Password nvarchar(200) NOT NULL,
    Entry_Category_ID int NOT NULL,
    Entry_Notes nvarchar(2500)
);
CREATE TABLE Login (
    Login_ID int NOT NULL PRIMARY KEY,
    Login_Password nvarchar(200) NOT NULL,
    Login_Ques nvarchar(100) NOT NULL,
    Login_Ans nvarchar(100) NOT NULL
);
