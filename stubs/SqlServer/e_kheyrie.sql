-- Stand-in for the charity program's SQL Server database E_Kheyrie, on PostgreSQL: what the
-- program's SQL uses (schema dbo, Get_Zero, isnull, LEFT on a number, + between texts, a
-- syscolumns view that compares without regard to case), the tables Open Data joins, and seed data.
CREATE SCHEMA dbo;
ALTER DATABASE e_kheyrie SET search_path = dbo, public;
SET search_path = dbo, public;
CREATE COLLATION dbo.ci (provider = icu, locale = 'und-u-ks-level2', deterministic = false);

CREATE FUNCTION dbo.Get_Zero(number bigint, width int) RETURNS text AS $$ SELECT lpad(number::text, width, '0') $$ LANGUAGE sql IMMUTABLE;
CREATE FUNCTION dbo.isnull(anyelement, anyelement) RETURNS anyelement AS $$ SELECT coalesce($1, $2) $$ LANGUAGE sql IMMUTABLE;
CREATE FUNCTION dbo.left(bigint, int) RETURNS text AS $$ SELECT left($1::text, $2) $$ LANGUAGE sql IMMUTABLE;
CREATE OPERATOR dbo.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
CREATE VIEW dbo.syscolumns AS SELECT column_name::text COLLATE dbo.ci AS Name FROM information_schema.columns WHERE table_schema = 'dbo';

CREATE TABLE Setting (ID int PRIMARY KEY, Name_Kheyrie text);
INSERT INTO Setting VALUES (1, 'موسسه خیریه امید');

CREATE TABLE M_Din (ID_M_Din int PRIMARY KEY, Name_M_Din text);
CREATE TABLE M_Jesm (ID_M_Jesm int PRIMARY KEY, Name_M_Jesm text);
CREATE TABLE M_Meliat (ID_M_Meliat int PRIMARY KEY, Name_M_Meliat text);
CREATE TABLE M_Nesbat (ID_M_Nesbat int PRIMARY KEY, Name_M_Nesbat text);
CREATE TABLE M_Sahm (ID_M_Sahm int PRIMARY KEY, Name_M_Sahm text);
CREATE TABLE M_Tahol (ID_M_Tahol int PRIMARY KEY, Name_M_Tahol text);
CREATE TABLE M_Tahsilat (ID_M_Tahsilat int PRIMARY KEY, Name_M_Tahsilat text);
CREATE TABLE M_Vaziat (ID_M_Vaziat int PRIMARY KEY, Name_M_Vaziat text);
CREATE TABLE M_Elat (ID_M_Elat int PRIMARY KEY, Name_M_Elat text);
CREATE TABLE M_Poshesh (ID_M_Poshesh int PRIMARY KEY, Name_M_Poshesh text);
CREATE TABLE M_Maskan (ID_M_Maskan int PRIMARY KEY, Name_M_Maskan text);
CREATE TABLE M_Parvandeh (ID_M_Parvandeh int PRIMARY KEY, Name_M_Parvandeh text);
CREATE TABLE M_Natije (ID_M_Natije int PRIMARY KEY, Name_M_Natije text);
CREATE TABLE AD_Mantaghe (ID_AM int PRIMARY KEY, Name_AM text);
CREATE TABLE AD_Koche (ID_AKx int PRIMARY KEY, ID_AM int);

INSERT INTO M_Din VALUES (1, 'اسلام');
INSERT INTO M_Jesm VALUES (1, 'سالم'), (2, 'معلول');
INSERT INTO M_Meliat VALUES (1, 'ایرانی');
INSERT INTO M_Nesbat VALUES (1, 'سرپرست'), (2, 'همسر'), (3, 'فرزند');
INSERT INTO M_Sahm VALUES (1, 'کامل'), (2, 'نیمه');
INSERT INTO M_Tahol VALUES (1, 'متاهل'), (2, 'مجرد'), (3, 'همسر فوت شده');
INSERT INTO M_Tahsilat VALUES (1, 'بی سواد'), (2, 'ابتدایی'), (3, 'دیپلم');
INSERT INTO M_Vaziat VALUES (1, 'فعال'), (2, 'غیر فعال');
INSERT INTO M_Elat VALUES (1, 'فوت سرپرست'), (2, 'از کار افتادگی');
INSERT INTO M_Poshesh VALUES (1, 'دائم'), (2, 'موقت');
INSERT INTO M_Maskan VALUES (1, 'استیجاری'), (2, 'شخصی');
INSERT INTO M_Parvandeh VALUES (1, 'ایتام'), (2, 'نیازمند');
INSERT INTO M_Natije VALUES (1, 'تایید شده');
INSERT INTO AD_Mantaghe VALUES (1, 'منطقه یک'), (2, 'منطقه دو');
INSERT INTO AD_Koche VALUES (1, 1), (2, 2);

CREATE TABLE M_Madad (Code_M int PRIMARY KEY, Date_E text, Date_P text, ID_M_Elat int, ID_M_Sahm int, ID_M_Poshesh int,
    ID_M_Maskan int, ID_M_Parvandeh int, ID_AKx int, ID_M_Natije int, BGN int, BMT text);
INSERT INTO M_Madad VALUES
    (1, '1398/02/10', '1398/02/15', 1, 1, 1, 1, 1, 1, 1, 3, 'خیابان اول'),
    (2, '1399/05/01', '1399/05/20', 2, 2, 1, 2, 2, 2, 1, 2, NULL),
    (3, '1401/11/12', '1401/11/30', 1, 1, 2, 1, 1, 1, 1, 1, 'کوچه دوم');

CREATE TABLE M_Afrad (Code_AM int, Code_M int, ID_M_Din int, ID_M_Jesm int, ID_M_Meliat int, ID_M_Nesbat int, ID_M_Sahm int,
    ID_M_Tahol int, ID_M_Tahsilat int, ID_M_Vaziat int, Jens boolean, Vajed boolean, Name_AM text, Fame_AM text, Father_AM text,
    N_SHN text, S_SHN text, C_SHN text, Mohal_AM text, Date_T text, Code_Meli text, PRIMARY KEY (Code_M, Code_AM));
INSERT INTO M_Afrad VALUES
    (10, 1, 1, 1, 1, 1, 1, 3, 2, 1, false, true, 'فاطمه', 'احمدی', 'حسن', '1520', '284611', 'تهران', 'تهران', '1350/04/12', '0012345671'),
    (11, 1, 1, 1, 1, 3, 1, 2, 3, 1, true, true, 'علی', 'رضایی', 'محمد', '2261', '375102', 'تهران', 'تهران', '1380/01/05', '0023456782'),
    (12, 1, 1, 2, 1, 3, 1, 2, 2, 1, false, true, 'زهرا', 'رضایی', 'محمد', '2262', '375103', 'تهران', 'تهران', '1385/07/21', '0034567893'),
    (20, 2, 1, 2, 1, 1, 2, 1, 1, 1, true, true, 'حسین', 'کریمی', 'عباس', '3317', '492220', 'قم', 'قم', '1345/09/30', '0045678904'),
    (21, 2, 1, 1, 1, 2, 2, 1, 2, 1, false, false, 'مریم', 'کریمی', 'جواد', '3318', '492221', 'قم', 'قم', '1352/03/03', '0056789015'),
    (30, 3, 1, 1, 1, 1, 1, 3, 3, 1, false, true, 'سکینه', 'موسوی', 'رضا', '4102', '518330', 'کرج', 'کرج', '1360/12/01', '0067890126'),
    (31, 3, 1, 1, 1, 3, 1, 2, 1, 2, true, true, 'مهدی', 'موسوی', 'کاظم', '4103', '518331', 'کرج', 'کرج', '1390/06/14', '0078901237');
