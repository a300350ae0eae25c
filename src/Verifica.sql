-- Verifica: the tables of Verificadores, the first administrator (level 0) and the parameters of
-- checker '01'. Run it in an empty database named Verifica.
CREATE TABLE Usuarios (
    UserName nvarchar(50) NOT NULL PRIMARY KEY,
    Nombre nvarchar(100) NULL,
    Pass nvarchar(50) NULL,
    Tipo int NULL,
    Nivel int NOT NULL,
    FechaCreacion datetime NULL,
    UserCreacion nvarchar(50) NULL
);
CREATE TABLE Parametros (
    IDVerificador nvarchar(2) NOT NULL PRIMARY KEY,
    Header nvarchar(45) NOT NULL,
    Footer nvarchar(45) NOT NULL,
    Maximo int NOT NULL
);
CREATE TABLE Kioscos (
    ID int IDENTITY(1,1) PRIMARY KEY,
    KioscoID nvarchar(20) NOT NULL,
    Descrip nvarchar(100) NULL,
    StoreID int NOT NULL,
    DateRecord datetime NOT NULL DEFAULT (GETDATE())
);
CREATE TABLE SurveyQuest (
    QuestID int IDENTITY(1,1) PRIMARY KEY,
    Question nvarchar(200) NOT NULL,
    KioscoID nvarchar(20) NOT NULL,
    StoreID nvarchar(20) NOT NULL,
    Button1 nvarchar(50) NOT NULL,
    Button2 nvarchar(50) NOT NULL,
    Button3 nvarchar(50) NOT NULL,
    Button4 nvarchar(50) NOT NULL,
    DateRecord datetime NOT NULL DEFAULT (GETDATE())
);
INSERT INTO Usuarios (UserName, Nombre, Pass, Tipo, Nivel, FechaCreacion, UserCreacion)
    VALUES ('admin', 'Administrador', 'admin', 0, 0, GETDATE(), 'admin');
INSERT INTO Parametros (IDVerificador, Header, Footer, Maximo) VALUES ('01', '', '', 0);
