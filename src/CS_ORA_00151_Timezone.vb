Imports _Comunes

''' <summary>
''' Script 00151 in Oracle syntax. All of its work is in the SQL text set in the constructor.
''' </summary>
Public Class CS_ORA_00151_Timezone
    Inherits CS_00151_Culture_diccionario_Timezone

    ''' <summary>
    ''' Nothing is executed here; the constructor passes aF to the base and stores four strings. The
    ''' PL/SQL block in scriptSQL makes each schema change conditional. It counts matching rows in
    ''' USER_TAB_COLS or USER_TABLES into v_ex and runs the DDL only when the count is 0, so a
    ''' second run skips objects that already exist. DDL goes through EXECUTE IMMEDIATE because
    ''' PL/SQL does not accept static DDL. Inside those literals a doubled quote yields one quote,
    ''' so ''[%¬'' becomes '[%¬' in the CREATE TABLE text.
    ''' </summary>
    Sub New(ByVal aF As Long)
        ' Visual Basic requires the base constructor call to be the first statement. aF is handed
        ' on with no check or change, so any meaning or range it has comes from
        ' CS_00151_Culture_diccionario_Timezone.
        MyBase.New(aF)
        ' Descripcion and Nombre are assigned after MyBase.New, so these values replace anything
        ' the base constructor put in the same members.
        Descripcion = "Globalización:Zonas horarias"
        ' The FAVORITO check in the script only adds the column when CATALOGTIMEZONE existed
        ' before without it, since the CREATE TABLE branch already declares FAVORITO. After the
        ' block, DELETE CATALOGTIMEZONE empties the catalog, so a rerun reloads the rows instead
        ' of hitting PK_CATALOG_TIMEZONE on a repeated ID. This also drops any FAVORITO values set
        ' before. No INSERT lists FAVORITO and the column has no default, so it is NULL on every
        ' reloaded row. Rows follow UTCDIF rather than ID: 840 (-04:30) precedes 800 (-04:00), and
        ' '+05:45' fills all six characters of UTCDIF.
        Nombre = "00151_Timezone"
        ' Each |-separated entry mirrors an object the script below creates: the TIMEZONE column
        ' of USUARIO, the CATALOGTIMEZONE table and its FAVORITO column.
        Check = "C*USUARIO*TIMEZONE|T*CATALOGTIMEZONE|C*CATALOGTIMEZONE*FAVORITO"
        ' The virtual column DESCRIPCION is built from NOMBRE, so NOMBRE 'Hawaii' yields
        ' '[%¬Hawaii%]'. Oracle rejects inserted values for a virtual column, which is why every
        ' INSERT below lists only ID, TIMEZONEID, NOMBRE and UTCDIF.
        scriptSQL = "
DECLARE
  v_ex number := 0;  
BEGIN
  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='USUARIO' and column_name='TIMEZONE';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE USUARIO ADD (TIMEZONE VARCHAR2(255))';
  end if;
  
  Select count(*) into v_ex FROM USER_TABLES WHERE TABLE_NAME='CATALOGTIMEZONE' ;     
  if (v_ex=0) then
      execute immediate '
      CREATE TABLE CATALOGTIMEZONE (
      ID NUMBER(10,0) NOT NULL ENABLE, 
      TIMEZONEID VARCHAR2(255) NOT NULL ENABLE, 
      NOMBRE VARCHAR2(255) NOT NULL, 
      UTCDIF VARCHAR2(6), 	
      DESCRIPCION AS (''[%¬''|| NOMBRE || ''%]''),   
      FAVORITO NUMBER(1,0),
      CONSTRAINT PK_CATALOG_TIMEZONE PRIMARY KEY (ID))  ';
  end if;  
 
  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='CATALOGTIMEZONE' and column_name='FAVORITO';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CATALOGTIMEZONE ADD (FAVORITO NUMBER(1,0))';
  end if;

END;
[%GO%]

DELETE CATALOGTIMEZONE;
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (0,'Dateline Standard Time','International Date Line West','-12:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (110,'UTC-11','Coordinated Universal Time -11','-11:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (200,'Hawaiian Standard Time','Hawaii','-10:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (300,'Alaskan Standard Time','Alaska','-09:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (400,'Pacific Standard Time','Pacific Time (US and Canada)','-08:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (410,'Pacific Standard Time (Mexico)','Baja California','-08:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (500,'Mountain Standard Time','Mountain Time (US and Canada)','-07:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (510,'Mountain Standard Time (Mexico)','Chihuahua, La Paz, Mazatlan','-07:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (520,'US Mountain Standard Time','Arizona','-07:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (600,'Canada Central Standard Time','Saskatchewan','-06:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (610,'Central America Standard Time','Central America','-06:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (620,'Central Standard Time','Central Time (US and Canada)','-06:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (630,'Central Standard Time (Mexico)','Guadalajara, Mexico City, Monterrey','-06:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (700,'Eastern Standard Time','Eastern Time (US and Canada)','-05:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (710,'SA Pacific Standard Time','Bogota, Lima, Quito','-05:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (720,'US Eastern Standard Time','Indiana (East)','-05:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (840,'Venezuela Standard Time','Caracas','-04:30');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (800,'Atlantic Standard Time','Atlantic Time (Canada)','-04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (810,'Central Brazilian Standard Time','Cuiaba','-04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (820,'Pacific SA Standard Time','Santiago','-04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (830,'SA Western Standard Time','Georgetown, La Paz, Manaus, San Juan','-04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (850,'Paraguay Standard Time','Asuncion','-04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (900,'Newfoundland Standard Time','Newfoundland','-03:30');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (910,'E. South America Standard Time','Brasilia','-03:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (920,'Greenland Standard Time','Greenland','-03:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (930,'Montevideo Standard Time','Montevideo','-03:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (940,'SA Eastern Standard Time','Cayenne, Fortaleza','-03:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (950,'Argentina Standard Time','Buenos Aires','-03:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1000,'Mid-Atlantic Standard Time','Mid-Atlantic','-02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1010,'UTC-2','Coordinated Universal Time -02','-02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1100,'Azores Standard Time','Azores','-01:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1110,'Cabo Verde Standard Time','Cabo Verde Is.','-01:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1200,'GMT Standard Time','Dublin, Edinburgh, Lisbon, London','');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1210,'Greenwich Standard Time','Monrovia, Reykjavik','');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1220,'Morocco Standard Time','Casablanca','');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1230,'UTC','Coordinated Universal Time','');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1300,'Central Europe Standard Time','Belgrade, Bratislava, Budapest, Ljubljana, Prague','+01:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1310,'Central European Standard Time','Sarajevo, Skopje, Warsaw, Zagreb','+01:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1320,'Romance Standard Time','Brussels, Copenhagen, Madrid, Paris','+01:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1330,'W. Central Africa Standard Time','West Central Africa','+01:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1340,'W. Europe Standard Time','Amsterdam, Berlin, Bern, Rome, Stockholm, Vienna','+01:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1350,'Namibia Standard Time','Windhoek','+01:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1400,'E. Europe Standard Time','Minsk','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1410,'Egypt Standard Time','Cairo','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1420,'FLE Standard Time','Helsinki, Kyiv, Riga, Sofia, Tallinn, Vilnius','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1430,'GTB Standard Time','Athens, Bucharest','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1440,'Israel Standard Time','Jerusalem','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1450,'Jordan Standard Time','Amman','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1460,'Middle East Standard Time','Beirut','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1470,'South Africa Standard Time','Harare, Pretoria','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1480,'Syria Standard Time','Damascus','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1490,'Turkey Standard Time','Istanbul','+02:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1500,'Arab Standard Time','Kuwait, Riyadh','+03:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1510,'Arabic Standard Time','Baghdad','+03:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1520,'E. Africa Standard Time','Nairobi','+03:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1530,'Kaliningrad Standard Time','Kaliningrad','+03:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1550,'Iran Standard Time','Tehran','+03:30');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1540,'Russian Standard Time','Moscow, St. Petersburg, Volgograd','+04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1600,'Arabian Standard Time','Abu Dhabi, Muscat','+04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1610,'Azerbaijan Standard Time','Baku','+04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1620,'Caucasus Standard Time','Yerevan','+04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1640,'Georgian Standard Time','Tbilisi','+04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1650,'Mauritius Standard Time','Port Louis','+04:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1630,'Afghanistan Standard Time','Kabul','+04:30');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1710,'West Asia Standard Time','Tashkent','+05:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1750,'Pakistan Standard Time','Islamabad, Karachi','+05:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1720,'India Standard Time','Chennai, Kolkata, Mumbai, New Delhi','+05:30');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1730,'Sri Lanka Standard Time','Sri Jayawardenepura','+05:30');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1740,'Nepal Standard Time','Kathmandu','+05:45');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1700,'Ekaterinburg Standard Time','Ekaterinburg','+06:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1800,'Central Asia Standard Time','Astana','+06:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1830,'Bangladesh Standard Time','Dhaka','+06:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1820,'Myanmar Standard Time','Yangon (Rangoon)','+06:30');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1810,'N. Central Asia Standard Time','Novosibirsk','+07:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1910,'SE Asia Standard Time','Bangkok, Hanoi, Jakarta','+07:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (1900,'North Asia Standard Time','Krasnoyarsk','+08:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2000,'China Standard Time','Beijing, Chongqing, Hong Kong, Urumqi','+08:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2020,'Singapore Standard Time','Kuala Lumpur, Singapore','+08:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2030,'Taipei Standard Time','Taipei','+08:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2040,'W. Australia Standard Time','Perth','+08:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2050,'Ulaanbaatar Standard Time','Ulaanbaatar','+08:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2010,'North Asia East Standard Time','Irkutsk','+09:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2100,'Korea Standard Time','Seoul','+09:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2110,'Tokyo Standard Time','Osaka, Sapporo, Tokyo','+09:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2130,'AUS Central Standard Time','Darwin','+09:30');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2140,'Cen. Australia Standard Time','Adelaide','+09:30');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2120,'Yakutsk Standard Time','Yakutsk','+10:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2200,'AUS Eastern Standard Time','Canberra, Melbourne, Sydney','+10:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2210,'E. Australia Standard Time','Brisbane','+10:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2220,'Tasmania Standard Time','Hobart','+10:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2240,'West Pacific Standard Time','Guam, Port Moresby','+10:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2230,'Vladivostok Standard Time','Vladivostok','+11:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2300,'Central Pacific Standard Time','Solomon Is., New Caledonia','+11:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2310,'Magadan Standard Time','Magadan','+12:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2400,'Fiji Standard Time','Fiji','+12:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2410,'New Zealand Standard Time','Auckland, Wellington','+12:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2430,'UTC+12','Coordinated Universal Time +12','+12:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2500,'Tonga Standard Time','Nuku alofa','+13:00');
INSERT INTO CATALOGTIMEZONE (ID,timezoneid,NOMBRE,UTCDIF) VALUES (2510,'Samoa Standard Time','Samoa','-11:00');
"
    End Sub
End Class
