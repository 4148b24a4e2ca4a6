/*
 * Performs a one-time database setup and records the outcome. Main returns at once if another
 * process with the same name is running; otherwise it calls DBSetup. DBSetup opens the ODBC data
 * source and checks whether N9014_GENIDOTBL is listed. If it is missing, DBSetup creates
 * N9014_GENIDOTBL and N9015_GENTEITBL with their indexes and upserts twelve code rows into
 * N9010_CODETBL, all in one transaction. Each query helper only builds a command on the shared
 * connection; DBSetup attaches the transaction and fills the parameters. DBSetup returns an error
 * message, or an empty string on success, and Main logs or clears the log accordingly.
 */
using System;
using System.IO;
using System.Diagnostics;
using System.Data;
using System.Data.Odbc;

namespace NUTSUB114
{
    class NUTSUB114
    {
        /// <summary>
        /// The log sits in the application base directory rather than the working directory. Each
        /// failing run overwrites it, so it holds only the latest error.
        /// </summary>
        static readonly string ERR_LOG_FILE = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NUTSUB114.log");

        static void Main()
        {
            string strErr = string.Empty;
            Process myProcess = Process.GetCurrentProcess();
            // The returned array includes this process, so a length of 1 means no other instance
            // is running. Any larger count exits before the database or the log is touched.
            Process[] prs = Process.GetProcessesByName(myProcess.ProcessName);

            // 多重起動
            if ((prs.Length - 1) > 0)
            {
                return;
            }

            // Exceptions that escape DBSetup are turned into the same message string, so both
            // failure paths end in the logging step below.
            try
            {
                strErr = DBSetup();
            }
            catch (Exception ex)
            {
                strErr = ex.Message;
            }

            // Errors while deleting or writing the log are caught and ignored, so the program ends
            // quietly either way.
            try
            {
                if (string.IsNullOrEmpty(strErr))
                {
                    // This runs after a successful setup and also when setup was skipped because
                    // the tables already exist. It removes a stale error log; File.Delete does not
                    // throw when the file is absent.
                    File.Delete(ERR_LOG_FILE);
                }
                else
                {
                    using (StreamWriter writer = new StreamWriter(ERR_LOG_FILE))
                    {
                        // The timestamp and a trailing space are followed directly by the message,
                        // with no newline.
                        writer.Write(DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss "));
                        writer.Write(strErr);

                        writer.Flush();
                        writer.Close();
                    }
                }
            }
            catch (Exception)
            {

            }
        }

        private static string DBSetup()
        {
            // rtnStr stays empty unless the catch below stores an exception message. The
            // connection string names an ODBC data source rather than a file path.
            string rtnStr = "";
            // 接続文字列取得
            string connStr = "DSN=N_EntryDB";
            // The presence of N9014_GENIDOTBL marks the whole setup as done, so N9015_GENTEITBL
            // and the code rows are not checked on their own.
            bool flgN9014 = false;
            // ServiceSBT配列を定義して初期化
            ServiceSBT[] arrSBT = new ServiceSBT[]
            {
                new ServiceSBT(528,1,"保険者単位","1",0,"委託料設定単位","20240424"),
                new ServiceSBT(528,2,"行政区・構成市区町村単位","2",0,"","20240424"),
                new ServiceSBT(528,3,"事業所単位","3",0,"","20240424"),
                new ServiceSBT(529,1,"地域包括支援センター","1",0,"原案作成委託料請求先","20240424"),
                new ServiceSBT(529,2,"保険者・公費負担者","2",0,"","20240424"),
                new ServiceSBT(530,1,"割合","1",0,"委託料種類","20240424"),
                new ServiceSBT(530,2,"金額","2",0,"","20240424"),
                new ServiceSBT(531,1,"四捨五入","1",0,"委託料計算端数処理方法","20240424"),
                new ServiceSBT(531,2,"切り捨て","2",0,"","20240424"),
                new ServiceSBT(531,3,"切り上げ","3",0,"","20240424"),
                new ServiceSBT(532,1,"予防支援","46",0,"原案作成委託料のサービス種類","20240424"),
                new ServiceSBT(532,2,"予防ケアマネ","AF",0,"","20240424")
            };

            // Each arrSBT entry is one N9010_CODETBL row, keyed by CodeKbn and CodeItem. Within a
            // CodeKbn group, only the first item carries a non-empty CodeKbnNm. The using block
            // disposes the connection even when the catch path ends early.
            using (OdbcConnection conn = new OdbcConnection())
            {
                conn.ConnectionString = connStr;
                OdbcTransaction tran = null;
                OdbcDataReader reader = null;

                try
                {
                    // ODBC接続
                    conn.Open();
                    // The "TABLES" schema collection has one row per table, and its TABLE_NAME
                    // column is compared with Equals, an exact, case-sensitive match.
                    DataTable schemaTables = conn.GetSchema("TABLES");

                    for (int i = 0; i < schemaTables.Rows.Count; i++)
                    {
                        string strTable = schemaTables.Rows[i]["TABLE_NAME"].ToString();

                        if (strTable.Equals("N9014_GENIDOTBL"))
                        {
                            flgN9014 = true;
                            break;
                        }
                    }

                    // When the table already exists, the transaction and every command below are
                    // skipped, and DBSetup returns an empty string.
                    if (!flgN9014)
                    {
                        // トランザクション開始
                        tran = conn.BeginTransaction();

                        // The commands are built first and then given the transaction one by one.
                        // ADO.NET rejects a command that runs on a connection with a pending local
                        // transaction unless its Transaction property is set.
                        OdbcCommand cmdMakeTable = MakeTableN9014Query(conn);
                        OdbcCommand cmdMakeIndex = MakeIndexN9014Query(conn);
                        OdbcCommand cmdMakeTable2 = MakeTableN9015Query(conn);
                        OdbcCommand cmdMakeIndex2 = MakeIndexN9015Query(conn);

                        // コネクション、トランザクションを登録
                        cmdMakeTable.Transaction = tran;
                        cmdMakeTable.ExecuteNonQuery();

                        // Each index is created after its table, because CREATE INDEX refers to
                        // that table. Changing this order makes the index step fail.
                        cmdMakeIndex.Transaction = tran;
                        cmdMakeIndex.ExecuteNonQuery();

                        cmdMakeTable2.Transaction = tran;
                        cmdMakeTable2.ExecuteNonQuery();

                        cmdMakeIndex2.Transaction = tran;
                        cmdMakeIndex2.ExecuteNonQuery();

                        // These three commands are created once and reused for every row; only
                        // their parameter values change per iteration.
                        OdbcCommand cmdSearch = SearchTableN9010Query(conn);
                        OdbcCommand cmdUpdate = UpdateTableN9010Query(conn);
                        OdbcCommand cmdInsert = InsertTableN9010Query(conn);

                        cmdSearch.Transaction = tran;
                        cmdUpdate.Transaction = tran;
                        cmdInsert.Transaction = tran;

                        foreach (ServiceSBT sbt in arrSBT)
                        {
                            // N9010_CODETBL 検索SQLパラメータ設定
                            cmdSearch.Parameters["CODEKBN"].Value = sbt.intCodeKbn;
                            cmdSearch.Parameters["CODEITEM"].Value = sbt.intCodeItem;

                            // The reader is used only to test whether the key exists. For example,
                            // for entry (531, 2), an existing row has its name, data "2", number
                            // 0, empty group name and update string overwritten; otherwise that
                            // row is inserted.
                            reader = cmdSearch.ExecuteReader();

                            // DB更新
                            if (reader.HasRows)
                            {
                                SetParamToCmd(cmdUpdate, sbt);
                                cmdUpdate.ExecuteNonQuery();
                            }
                            else
                            {
                                SetParamToCmd(cmdInsert, sbt);
                                cmdInsert.ExecuteNonQuery();
                            }

                            // The reader is closed at the end of each iteration so the next search
                            // can open a new one.
                            reader.Close();
                        }

                        // Commit happens only after all four DDL commands and all twelve upserts
                        // succeed. Any exception jumps to the catch, where a rollback is
                        // attempted.
                        tran.Commit();
                    }
                    conn.Close();
                }
                catch (Exception ex)
                {
                    // The exception message becomes the return value, and Main writes it to the
                    // log.
                    rtnStr = ex.Message;

                    // Cleanup runs in its own try so that a failure here is swallowed and the
                    // original message is still returned.
                    try
                    {
                        reader.Close();
                        tran.Rollback();
                        conn.Close();
                    }
                    catch (Exception)
                    {

                    }
                }
            }

            // An empty string means the setup either succeeded or was not needed.
            return rtnStr;
        }

        /// <summary>
        /// Builds the N9014_GENIDOTBL DDL with bracket-quoted identifiers. The composite primary
        /// key is HOKENSYANO, CREDATE, RECKBN and RECSEQ. The command is returned unexecuted and
        /// without a transaction.
        /// </summary>
        private static OdbcCommand MakeTableN9014Query(OdbcConnection odbcConn)
        {
            OdbcCommand cmd = new OdbcCommand("CREATE TABLE [N9014_GENIDOTBL] (" +
                "[N9014_HOKENSYANO] TEXT(10) NOT NULL," +
                "[N9014_CREDATE] DATETIME NOT NULL," +
                "[N9014_RECKBN] TEXT(1) NOT NULL," +
                "[N9014_RECSEQ] TEXT(4) NOT NULL," +
                "[N9014_IDOYMD] TEXT(8) NOT NULL," +
                "[N9014_IDOKBNCD] TEXT(1) NOT NULL," +
                "[N9014_IDOKBNNM] TEXT(10) ," +
                "[N9014_IDOJIYUU] TEXT(2) NOT NULL," +
                "[N9014_NO]  TEXT(10) ," +
                "[N9014_SVCESRCD] TEXT(2) NOT NULL," +
                "[N9014_SVCESRCDNM] TEXT(20) ," +
                "[N9014_SISETUSZHKNNO] TEXT(6) ," +
                "[N9014_ITAKUTANICD] TEXT(1) ," +
                "[N9014_ITAKUTANINM] TEXT(22) ," +
                "[N9014_ITAKUSEIKYUCD] TEXT(1) ," +
                "[N9014_ITAKUSEIKYUNM] TEXT(20) ," +
                "[N9014_ITAKUSYURUICD] TEXT(1) ," +
                "[N9014_ITAKUSYURUINM] TEXT(4) ," +
                "[N9014_ITAKUKEISANCD] TEXT(1) ," +
                "[N9014_ITAKUKEISANNM] TEXT(8) ," +
                "[N9014_SVCEKOCD] TEXT (4) ," +
                "[N9014_TEKISTRYM] TEXT (6) ," +
                "[N9014_TEKIENDYM] TEXT (6) ," +
                "[N9014_ITAKUWARIAI] TEXT (6) ," +
                "[N9014_ITAKUKINGAKU] TEXT (6) ," +
                "[N9014_TRANSKBN] TEXT (1) NOT NULL," +
                "[N9014_TRANSDATE] DATETIME ," +
                "[N9014_SINSAYM] TEXT (6) ," +
                "[N9014_MEDIAKBN] TEXT (1) ," +
                "[N9014_SYSUSERID] TEXT (8) NOT NULL," +
                "[N9014_SYSREGDATE] DATETIME NOT NULL," +
                "[N9014_SYSUPDDATE] DATETIME NOT NULL," +
                "[N9014_DUMMY] TEXT (20) ," +
                "CONSTRAINT [PrimaryKey] PRIMARY KEY ([N9014_HOKENSYANO],[N9014_CREDATE],[N9014_RECKBN],[N9014_RECSEQ]));", odbcConn);
            return cmd;
        }
        /// <summary>
        /// Indexes the TRANSKBN column. This must run after the N9014_GENIDOTBL table has been
        /// created.
        /// </summary>
        private static OdbcCommand MakeIndexN9014Query(OdbcConnection odbcConn)
        {
            OdbcCommand cmd = new OdbcCommand("CREATE INDEX [N9014_TRANSKBN]ON [N9014_GENIDOTBL] ([N9014_TRANSKBN]);", odbcConn);
            return cmd;
        }
        /// <summary>
        /// Mirrors N9014_GENIDOTBL with the same four-column key. It drops IDOKBNCD and IDOKBNNM,
        /// adds TEISEIYMD, TEISEIKBNCD and TEISEIKBNNM, and makes IDOJIYUU nullable.
        /// </summary>
        private static OdbcCommand MakeTableN9015Query(OdbcConnection odbcConn)
        {
            OdbcCommand cmd = new OdbcCommand("CREATE TABLE [N9015_GENTEITBL] (" +
                "[N9015_HOKENSYANO] TEXT(10) NOT NULL," +
                "[N9015_CREDATE] DATETIME NOT NULL," +
                "[N9015_RECKBN] TEXT(1) NOT NULL," +
                "[N9015_RECSEQ] TEXT(4) NOT NULL," +
                "[N9015_IDOYMD] TEXT(8) NOT NULL," +
                "[N9015_IDOJIYUU] TEXT(2) ," +
                "[N9015_TEISEIYMD] TEXT(8) NOT NULL," +
                "[N9015_TEISEIKBNCD] TEXT(1) NOT NULL," +
                "[N9015_TEISEIKBNNM]  TEXT(10) ," +
                "[N9015_NO]  TEXT(10) ," +
                "[N9015_SVCESRCD] TEXT(2) NOT NULL," +
                "[N9015_SVCESRCDNM] TEXT(20) ," +
                "[N9015_SISETUSZHKNNO] TEXT(6) ," +
                "[N9015_ITAKUTANICD] TEXT(1) ," +
                "[N9015_ITAKUTANINM] TEXT(22) ," +
                "[N9015_ITAKUSEIKYUCD] TEXT(1) ," +
                "[N9015_ITAKUSEIKYUNM] TEXT(20) ," +
                "[N9015_ITAKUSYURUICD] TEXT(1) ," +
                "[N9015_ITAKUSYURUINM] TEXT(4) ," +
                "[N9015_ITAKUKEISANCD] TEXT(1) ," +
                "[N9015_ITAKUKEISANNM] TEXT(8) ," +
                "[N9015_SVCEKOCD] TEXT (4) ," +
                "[N9015_TEKISTRYM] TEXT (6) ," +
                "[N9015_TEKIENDYM] TEXT (6) ," +
                "[N9015_ITAKUWARIAI] TEXT (6) ," +
                "[N9015_ITAKUKINGAKU] TEXT (6) ," +
                "[N9015_TRANSKBN] TEXT (1) NOT NULL," +
                "[N9015_TRANSDATE] DATETIME ," +
                "[N9015_SINSAYM] TEXT (6) ," +
                "[N9015_MEDIAKBN] TEXT (1) ," +
                "[N9015_SYSUSERID] TEXT (8) NOT NULL," +
                "[N9015_SYSREGDATE] DATETIME NOT NULL," +
                "[N9015_SYSUPDDATE] DATETIME NOT NULL," +
                "[N9015_DUMMY] TEXT (20) ," +
                "CONSTRAINT [PrimaryKey] PRIMARY KEY ([N9015_HOKENSYANO],[N9015_CREDATE],[N9015_RECKBN],[N9015_RECSEQ]));", odbcConn);
            return cmd;
        }
        /// <summary>
        /// Indexes TRANSKBN on N9015_GENTEITBL. This must run after that table exists.
        /// </summary>
        private static OdbcCommand MakeIndexN9015Query(OdbcConnection odbcConn)
        {
            OdbcCommand cmd = new OdbcCommand("CREATE INDEX [N9015_TRANSKBN]ON [N9015_GENTEITBL] ([N9015_TRANSKBN]);", odbcConn);
            return cmd;
        }

        private static OdbcCommand SearchTableN9010Query(OdbcConnection odbcConn)
        {
            OdbcCommand cmd = new OdbcCommand(" SELECT " +
                "  *" +
                "   FROM N9010_CODETBL " +
                " WHERE " +
                "       N9010_CODEKBN = ? AND" +
                "       N9010_CODEITEM = ?", odbcConn);
            // ODBC binds ? markers by position, so the order of Add must match the order of the
            // markers. The names serve only as lookup keys for callers.
            cmd.Parameters.Add("CODEKBN", OdbcType.Int);
            cmd.Parameters.Add("CODEITEM", OdbcType.Int);
            return cmd;
        }

        /// <summary>
        /// Parameters are assigned by name, so one method fills both the update and the insert even
        /// though their positional orders differ. The target command must define all seven names,
        /// or the indexer throws.
        /// </summary>
        private static void SetParamToCmd(OdbcCommand cmd, ServiceSBT sbt)
        {
            cmd.Parameters["CODEKBN"].Value = sbt.intCodeKbn;
            cmd.Parameters["CODEITEM"].Value = sbt.intCodeItem;
            cmd.Parameters["CODEITEMNM"].Value = sbt.strCodeItemNm;
            cmd.Parameters["CODEDATA"].Value = sbt.strCodeData;
            cmd.Parameters["CODENUM"].Value = sbt.intCodeNum;
            cmd.Parameters["CODEKBNNM"].Value = sbt.strCodeKbnNm;
            cmd.Parameters["CODEUPDYMD"].Value = sbt.strCodeUpdYmd;

        }

        private static OdbcCommand UpdateTableN9010Query(OdbcConnection odbcConn)
        {
            OdbcCommand cmd = new OdbcCommand(" UPDATE N9010_CODETBL " +
                "  SET N9010_CODEITEMNM= ?, " +
                "  N9010_CODEDATA= ?, " +
                "  N9010_CODENUM= ?, " +
                "  N9010_CODEKBNNM= ?, " +
                "  N9010_CODEUPDYMD= ?  " +
                " WHERE " +
                "  N9010_CODEKBN = ? AND " +
                "  N9010_CODEITEM = ?", odbcConn);
            // The five SET values come first and the two key parameters last, matching the ? order
            // in SET followed by WHERE.
            cmd.Parameters.Add("CODEITEMNM", OdbcType.Text);
            cmd.Parameters.Add("CODEDATA", OdbcType.Text);
            cmd.Parameters.Add("CODENUM", OdbcType.Int);
            cmd.Parameters.Add("CODEKBNNM", OdbcType.Text);
            cmd.Parameters.Add("CODEUPDYMD", OdbcType.Text);
            cmd.Parameters.Add("CODEKBN", OdbcType.Int);
            cmd.Parameters.Add("CODEITEM", OdbcType.Int);
            return cmd;
        }

        private static OdbcCommand InsertTableN9010Query(OdbcConnection odbcConn)
        {
            OdbcCommand cmd = new OdbcCommand(" INSERT INTO N9010_CODETBL(" +
                "   N9010_CODEKBN," +
                "   N9010_CODEITEM," +
                "   N9010_CODEITEMNM," +
                "   N9010_CODEDATA," +
                "   N9010_CODENUM," +
                "   N9010_CODEKBNNM," +
                "   N9010_CODEUPDYMD) VALUES(?,?,?,?,?,?,?)", odbcConn);
            // The parameter order follows the column list of the INSERT statement.
            cmd.Parameters.Add("CODEKBN", OdbcType.Int);
            cmd.Parameters.Add("CODEITEM", OdbcType.Int);
            cmd.Parameters.Add("CODEITEMNM", OdbcType.Text);
            cmd.Parameters.Add("CODEDATA", OdbcType.Text);
            cmd.Parameters.Add("CODENUM", OdbcType.Int);
            cmd.Parameters.Add("CODEKBNNM", OdbcType.Text);
            cmd.Parameters.Add("CODEUPDYMD", OdbcType.Text);
            return cmd;
        }

        // ServiceSBT構造体定義
        public struct ServiceSBT
        {
            /// <summary>
            /// The seven fields map one-to-one onto the N9010_CODETBL columns with the same
            /// suffixes, and SetParamToCmd copies them into the parameters.
            /// </summary>
            public int intCodeKbn;
            public int intCodeItem;
            public string strCodeItemNm;
            public string strCodeData;
            public int intCodeNum;
            public string strCodeKbnNm;
            public string strCodeUpdYmd;

            // コンストラクタ
            public ServiceSBT(int CodeKbn, int CodeItem, string CodeItemNm, string CodeData, int CodeNum, string CodeKbnNm, string CodeUpdYmd)
            {
                // A struct constructor must assign every field before returning, so all seven are
                // set from the arguments here.
                intCodeKbn = CodeKbn;
                intCodeItem = CodeItem;
                strCodeItemNm = CodeItemNm;
                strCodeData = CodeData;
                intCodeNum = CodeNum;
                strCodeKbnNm = CodeKbnNm;
                strCodeUpdYmd = CodeUpdYmd;
            }
        }

    }
}
