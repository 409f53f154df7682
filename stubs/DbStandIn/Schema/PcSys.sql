-- Stand-in schema of the register's PcSys.dat (host data: the register program owns the real file).
-- Written from the columns Regi.GetSysDateFromDb reads; the data stand-in creates PcSys.dat from it.
CREATE TABLE [T_システム日付] (
  [システム日付] DATETIME,
  [レジ番号] INT,
  [精算フラグ] INT
);
