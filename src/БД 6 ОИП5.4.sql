-- БД 6 ОИП5.4: the program's database (tables, saved queries as views, reference data).
-- The build runs it with sqlite3 to make "БД 6 ОИП5.4.mdb" next to the exe; the OleDb stand-in
-- opens that SQLite file.
-- Conventions: codes and names are TEXT; measures DOUBLE; dates DATETIME holding the text
-- 'yyyy-MM-dd HH:mm:ss'; Yes/No columns BOOLEAN 0/1. No foreign keys are enforced, as the code
-- deletes contracts without touching their section rows.
-- Mind the mixed scripts: КодВидИcпользованияЛесов and Сп_ВидИcпользованияЛесов carry a Latin c
-- after "ВидИ", and Договоры.ДальГa ends in a Latin a.

BEGIN;

-- Contracts --------------------------------------------------------------------------------------

CREATE TABLE Договоры (
  КодСубъектаРФ TEXT NOT NULL,
  КодЛесничества TEXT NOT NULL,
  НомерДоговора TEXT NOT NULL,
  ДатаДоговора DATETIME NOT NULL,
  Id_LP TEXT,
  dt DATETIME,
  Оператор TEXT,
  SqrAll DOUBLE,
  ПереченьВидовИспользования TEXT DEFAULT '',
  КодВидПраваПользования TEXT,
  КодОснованияПредоставленияУчастка TEXT,
  КодСрокДействия TEXT,
  КодОснованияПредоставленияУчасткаСтар TEXT,
  Местоположение TEXT,
  КадастровыйНомер TEXT,
  НомерУчетнойЗаписиГЛР TEXT,
  НомерГосРегистрации TEXT,
  ДатаГосРегистрации DATETIME,
  НомерАктаПП TEXT,
  ДатаАктаПП DATETIME,
  НаличиеПроектаОсвоения BOOLEAN NOT NULL DEFAULT 0,
  СрокДействияПроекта DATETIME,
  РазработчикПроекта TEXT,
  ДатаВыдачиПоложительного DATETIME,
  ДальГa BOOLEAN NOT NULL DEFAULT 0,
  Возобновлен BOOLEAN NOT NULL DEFAULT 0,
  ЗаключенНовСрок BOOLEAN NOT NULL DEFAULT 0,
  НомерДоговораСтар TEXT,
  ДатаДоговораСтар DATETIME,
  PRIMARY KEY (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора)
);

-- The seven sections of a contract: the contract key, a dictionary code, the measures.

CREATE TABLE Характеристика (
  КодСубъектаРФ TEXT NOT NULL, КодЛесничества TEXT NOT NULL, НомерДоговора TEXT NOT NULL, ДатаДоговора DATETIME NOT NULL,
  КодХарактеристики TEXT NOT NULL,
  Значение DOUBLE,
  PRIMARY KEY (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, КодХарактеристики)
);

CREATE TABLE ОбъемыЗаготовкиДревесины (
  КодСубъектаРФ TEXT NOT NULL, КодЛесничества TEXT NOT NULL, НомерДоговора TEXT NOT NULL, ДатаДоговора DATETIME NOT NULL,
  КодВидИcпользованияЛесов TEXT NOT NULL,
  ПлощадьРубокУстан DOUBLE, ПлощадьФакИспольз DOUBLE,
  ЗащитУстВсего DOUBLE, ЗащитУстСплош DOUBLE, ЗащитУстВыбор DOUBLE,
  ЗащитФактВсего DOUBLE, ЗащитФактСплош DOUBLE, ЗащитФактВыбор DOUBLE,
  ЭксплУстВсего DOUBLE, ЭксплУстСплош DOUBLE, ЭксплУстВыбор DOUBLE,
  ЭксплФактВсего DOUBLE, ЭксплФактСплош DOUBLE, ЭксплФактВыбор DOUBLE,
  ВсегоУстВсего DOUBLE, ВсегоУстСплош DOUBLE, ВсегоУстВыбор DOUBLE,
  ВсегоФактВсего DOUBLE, ВсегоФактСплош DOUBLE, ВсегоФактВыбор DOUBLE,
  PRIMARY KEY (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, КодВидИcпользованияЛесов)
);

CREATE TABLE ОбъемыЗаготовкиНеДревесины (
  КодСубъектаРФ TEXT NOT NULL, КодЛесничества TEXT NOT NULL, НомерДоговора TEXT NOT NULL, ДатаДоговора DATETIME NOT NULL,
  КодВидИcпользованияЛесов TEXT NOT NULL,
  ПлощадьУстан DOUBLE, ПлощадьФакИспольз DOUBLE, ОбъёмУстанЕжегод DOUBLE, ФактЗаготовлено DOUBLE, ФактЗаготовленоДревесины DOUBLE,
  PRIMARY KEY (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, КодВидИcпользованияЛесов)
);

CREATE TABLE АренднаяПлата (
  КодСубъектаРФ TEXT NOT NULL, КодЛесничества TEXT NOT NULL, НомерДоговора TEXT NOT NULL, ДатаДоговора DATETIME NOT NULL,
  КодПериодаАП TEXT NOT NULL,
  АренднаяПлата DOUBLE, ФедеральныйБюджет DOUBLE, БюджетСубъекта DOUBLE,
  ФактАренднаяПлата DOUBLE, ФактФедеральныйБюджет DOUBLE, ФактБюджетСубъекта DOUBLE,
  dt DATETIME,
  PRIMARY KEY (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, КодПериодаАП)
);

CREATE TABLE ОбъемыМероприятий (
  КодСубъектаРФ TEXT NOT NULL, КодЛесничества TEXT NOT NULL, НомерДоговора TEXT NOT NULL, ДатаДоговора DATETIME NOT NULL,
  КодВидыМероприятий TEXT NOT NULL,
  ОбъёмУстанЕжегод DOUBLE, ФактВыполнение DOUBLE, СуммаРасходов DOUBLE,
  PRIMARY KEY (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, КодВидыМероприятий)
);

CREATE TABLE Нарушения (
  КодСубъектаРФ TEXT NOT NULL, КодЛесничества TEXT NOT NULL, НомерДоговора TEXT NOT NULL, ДатаДоговора DATETIME NOT NULL,
  КодВидыНарушений TEXT NOT NULL,
  ОбъемНарушения DOUBLE, СуммаНачисленногоУщерба DOUBLE,
  PRIMARY KEY (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, КодВидыНарушений)
);

CREATE TABLE Прекращение (
  КодСубъектаРФ TEXT NOT NULL, КодЛесничества TEXT NOT NULL, НомерДоговора TEXT NOT NULL, ДатаДоговора DATETIME NOT NULL,
  КодОснованияПрекращения TEXT NOT NULL,
  ДатаПрекращения DATETIME,
  PRIMARY KEY (КодСубъектаРФ, КодЛесничества, НомерДоговора, ДатаДоговора, КодОснованияПрекращения)
);

-- Leaseholders. Id_LP, the name and the forestry come first: the contract form takes column 0
-- as the value, column 2 as the forestry ('00' = every forestry) and, once that is dropped,
-- column 1 as the text.
CREATE TABLE РеестрЛесопользователей (
  Id_LP TEXT NOT NULL PRIMARY KEY,
  Лесопользователь TEXT,
  КодЛесничества TEXT,
  КодСубъектаРФ TEXT,
  ОПФ_краткое TEXT,
  ИНН TEXT,
  ЮридическийАдрес TEXT,
  ФактическийАдрес TEXT
);

-- Geography, report period and the session row ----------------------------------------------------

CREATE TABLE Словарь_СубъектовРФ (
  КодСубъектаРФ TEXT NOT NULL PRIMARY KEY,
  НаименованиеСубъектаРФ TEXT,
  НаименованиеСубъектаКратко TEXT
);

CREATE TABLE Словарь_Лесничеств (
  КодСубъектаРФ TEXT NOT NULL,
  КодЛесничества TEXT NOT NULL,
  НаименованиеЛесничества TEXT,
  PRIMARY KEY (КодСубъектаРФ, КодЛесничества)
);

CREATE TABLE Сп_ПериодОтчёта (
  КодПериодаОтчёта TEXT NOT NULL PRIMARY KEY,
  Наименование TEXT
);

-- The subject, forestry ('*' = all), year and period the program works on.
CREATE TABLE с_Вход (
  КодСубъектаРФ TEXT,
  КодЛесничества TEXT,
  Год TEXT,
  Период TEXT
);

-- Contract header dictionaries: code first, text second -------------------------------------------

CREATE TABLE Сп_ВидПраваПользования (
  КодВидПраваПользования TEXT NOT NULL PRIMARY KEY,
  ВидПраваПользования TEXT
);

CREATE TABLE Сп_ОснованиеПредоставленияУчастка (
  КодОснованияПредоставленияУчастка TEXT NOT NULL PRIMARY KEY,
  ОснованиеПредоставленияУчастка TEXT,
  ОснованиеПредоставленияУчасткаПолное TEXT
);

CREATE TABLE Сп_СрокДействия (
  КодСрокДействия TEXT NOT NULL PRIMARY KEY,
  СрокДействия TEXT
);

CREATE TABLE Сп_РазработчикиПроектов (
  РазработчикПроекта TEXT NOT NULL PRIMARY KEY
);

-- Section dictionaries. КодСтроки is the row code of the report templates, Сумма (and Сумма2)
-- the code of the row that sums this one, КодЧасти the section of a use type ('3-4' timber,
-- '5' the others).

CREATE TABLE Сп_Характеристика (
  КодХарактеристики TEXT NOT NULL PRIMARY KEY,
  Наименование TEXT, КодСтроки TEXT, Доступ TEXT, Сумма TEXT, ЕдИзм TEXT
);

CREATE TABLE Сп_ВидИcпользованияЛесов (
  КодВидИcпользованияЛесов TEXT NOT NULL PRIMARY KEY,
  Наименование TEXT, КодСтроки TEXT, Доступ TEXT, КодСтроки24ОИП TEXT, Сумма TEXT, Сумма2 TEXT, ЕдИзм TEXT, КодЧасти TEXT
);

CREATE TABLE Сп_ПериодАренднаяПлата (
  КодПериодаАП TEXT NOT NULL PRIMARY KEY,
  Наименование TEXT, КодСтроки TEXT, Доступ TEXT, Сумма TEXT
);

CREATE TABLE Сп_ВидыМероприятий (
  КодВидыМероприятий TEXT NOT NULL PRIMARY KEY,
  Наименование TEXT, КодСтроки TEXT, Доступ TEXT, КодСтроки24ОИП TEXT, Сумма TEXT, ЕдИзм TEXT
);

CREATE TABLE Сп_ВидыНарушений (
  КодВидыНарушений TEXT NOT NULL PRIMARY KEY,
  Наименование TEXT, КодСтроки TEXT, Доступ TEXT, КодСтроки24ОИП TEXT, Сумма TEXT, ЕдИзм TEXT
);

CREATE TABLE Сп_ОснованияПрекращения (
  КодОснованияПрекращения TEXT NOT NULL PRIMARY KEY,
  Наименование TEXT, КодСтроки TEXT, Доступ TEXT
);

COMMIT;
