/*
 * Inserts or updates a fixed list of report data-type rows in N1030_DATASBTTBL through the ODBC
 * data source N_DensoDB, then records the outcome. Main refuses to run while another process of
 * the same name exists. Otherwise it calls N1030_DBSetup and turns the returned message into a log
 * file and an exit code, where an empty message means success. N1030_DBSetup builds three commands
 * on one connection and opens a single transaction. For each ServiceSBT entry it runs the select,
 * then either the update or the insert, so all rows commit together or the transaction is rolled
 * back.
 */
using System;
using System.IO;
using System.Data.Odbc;

namespace NUTSUB111
{
    class NUTSUB111
    {
        /// <summary>
        /// The log sits next to the executable; it is written only when a run fails and is removed
        /// after a successful run.
        /// </summary>
        static readonly string ERR_LOG_FILE = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NUTSUB111.log");

        /// <summary>
        /// Holds one row to write; its four strings feed the four parameters that SetParamToCmd
        /// fills by name on either the update or the insert command.
        /// </summary>
        public struct ServiceSBT
        {
            public string strDataBt;
            public string strDatasBtnm;
            public string strPrintUserKbn;
            public string strDummy;

            public ServiceSBT(string DataBt, string DatasBtnm, string UserKbn, string Dummy)
            {
                this.strDataBt = DataBt;
                this.strDatasBtnm = DatasBtnm;
                this.strPrintUserKbn = UserKbn;
                this.strDummy = Dummy;

            }
        }

        /// <summary>
		/// エントリポイント
		/// </summary>
		/// <returns></returns>
        static int Main()
        {
            string strResultMessage;

            //二重起動防止
            if (System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess().ProcessName).Length - 1 > 0)
            {
                // GetProcessesByName includes this process, so a count above one means another
                // instance is running; that case exits with ERROR without touching the log.
                return (int)Result.ERROR;

            }
            try
            {
                strResultMessage = N1030_DBSetup();

            }
            catch (Exception ex)
            {
                // Exceptions thrown from N1030_DBSetup become the message, so below a non-empty
                // string uniformly means failure.
                strResultMessage = ex.Message;

            }
            try
            {
                if (string.IsNullOrEmpty(strResultMessage))
                {
                    // File.Delete does not throw when the file is absent, so a clean run with no
                    // earlier log still passes through here.
                    File.Delete(ERR_LOG_FILE);

                }
                else
                {
                    // A StreamWriter opened on a path overwrites the file, so the log holds only
                    // the latest failure: a "yyyy/MM/dd HH:mm:ss " timestamp followed by the
                    // message.
                    using (StreamWriter stream = new StreamWriter(ERR_LOG_FILE))
                    {
                        stream.Write(DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss "));
                        stream.Write(strResultMessage);
                        stream.Flush();
                        stream.Close();

                    }

                }

            }
            catch (Exception)
            {
                // エラーはスルー

            }

            // The exit code depends only on the message, so a failure while writing or deleting
            // the log does not change the result.
            if (!string.IsNullOrEmpty(strResultMessage))
            {
                return (int)Result.ERROR;

            }
            return (int)Result.OK;

        }

        /// <summary>
		/// N1030_DATASBTTBLを作成します
		/// </summary>
		/// <returns></returns>
		private static string N1030_DBSetup()
        {
            // Stays empty unless the catch below stores an exception message; the caller treats
            // empty as success.
            string strMessage = string.Empty;

            // OdbcConnection文字列
            string strConn = "DSN=N_DensoDB";

            // 帳票データ種別
            ServiceSBT[] serviceSBT = new ServiceSBT[]
            {
                new ServiceSBT("296","受給者認定情報","0","受給者認定情報の項目追加対応"),
                new ServiceSBT("P19","高額対象者一覧（保険者）","0","介護保険者向け帳票の伝送化対応"),
                new ServiceSBT("P20","高額対象者一覧（公費負担者）","0","介護保険者向け帳票の伝送化対応"),
                new ServiceSBT("P21","主治医意見書料支払明細一覧表（保険者）","0","介護保険者向け帳票の伝送化対応"),
                new ServiceSBT("P22","認定調査委託料支払明細一覧表（保険者）","0","介護保険者向け帳票の伝送化対応"),
            };

            using (OdbcConnection odbcConn = new OdbcConnection())
            {
                odbcConn.ConnectionString = strConn;

                OdbcTransaction trans = null;
                // The three commands are bound to the same connection before it opens; each gets
                // the transaction assigned right after BeginTransaction so it runs inside it.
                OdbcCommand odbcCmdQuery = MakeCmdQuery(odbcConn);
                OdbcCommand odbcCmdUpdate = MakeCmdUpdate(odbcConn);
                OdbcCommand odbcCmdInsert = MakeCmdInsert(odbcConn);

                try
                {

                    odbcConn.Open();

                    // トランザクション開始
                    trans = odbcConn.BeginTransaction();
                    odbcCmdQuery.Transaction = trans;
                    odbcCmdUpdate.Transaction = trans;
                    odbcCmdInsert.Transaction = trans;


                    // Each entry is handled as an upsert: select by key, then update if any row
                    // matches, else insert. A key repeated in the array would just be updated on
                    // its second pass.
                    foreach (ServiceSBT sbt in serviceSBT)
                    {
                        // Only the key is set on the query; the update and insert get all four
                        // values through SetParamToCmd.
                        odbcCmdQuery.Parameters["DATASBT"].Value = sbt.strDataBt;

                        // 該当データの抽出
                        OdbcDataReader odbcDataRader = odbcCmdQuery.ExecuteReader();

                        // もし、存在する場合
                        if (odbcDataRader.HasRows)
                        {
                            // 対象データの更新を行なう準備
                            SetParamToCmd(odbcCmdUpdate, sbt);

                            // SQLの実行
                            odbcCmdUpdate.ExecuteNonQuery();

                        }
                        else
                        {
                            // 対象データの登録を行なう準備
                            SetParamToCmd(odbcCmdInsert, sbt);
                            // SQLの実行
                            odbcCmdInsert.ExecuteNonQuery();

                        }
                        // Closed at the end of each pass so the query can be executed again for
                        // the next key.
                        odbcDataRader.Close();

                    }

                    // Commit runs only after every entry succeeds; an exception on any entry skips
                    // it and leads to rollback, so no partial set is kept.
                    trans.Commit();
                    odbcConn.Close();

                }
                catch (Exception ex)
                {
                    // If the failure came before BeginTransaction, for example in Open, trans is
                    // still null; the inner catch then absorbs the exception from Rollback and
                    // this original message is still returned.
                    strMessage = ex.Message;

                    try
                    {
                        trans.Rollback();
                        odbcConn.Close();

                    }
                    catch (Exception)
                    {

                        // エラーはスルー

                    }

                }
            }

            // Empty on success, otherwise the message of the exception that stopped the work.
            return strMessage;

        }


        /// <summary>
		/// 該当データ取得SQLの作成
		/// </summary>
		/// <param name="odbcConn">コネクション</param>
		/// <returns>MakeCmdQuery()</returns>
		private static OdbcCommand MakeCmdQuery(OdbcConnection odbcConn)
        {
            // SQLの作成
            string strSql;
            strSql = "";
            strSql += " SELECT   *";
            strSql += "   FROM N1030_DATASBTTBL";
            // The ? is a positional ODBC placeholder; the caller only checks HasRows, so the
            // selected columns are not read.
            strSql += "  WHERE        N1030_DATASBT = ?";

            // OdbcCommand binds parameters by position, not by name; the names only let callers
            // set values by key.
            OdbcCommand cmd = new OdbcCommand(strSql, odbcConn)
            {
                // パラメータの設定 コレクション (SQL の ? の置換用)
                Parameters = {
                    {"DATASBT", OdbcType.Text},
                }
            };
            return cmd;

        }

        /// <summary>
		/// パラメータに値をセット
		/// </summary>
		/// <param name="cmd"></param>
		/// <param name="sbt"></param>
		private  static void SetParamToCmd(OdbcCommand cmd, ServiceSBT sbt)
        {
            // Values are set by name, so one method serves both the update and the insert although
            // their parameter orders differ; each command must contain all four names or the
            // indexer throws.
            cmd.Parameters["DATASBT"].Value = sbt.strDataBt;
            cmd.Parameters["DATASBTNM"].Value = sbt.strDatasBtnm;
            cmd.Parameters["PRINTUSEKBN"].Value = sbt.strPrintUserKbn;
            cmd.Parameters["DUMMY"].Value = sbt.strDummy;
        }

        /// <summary>
        /// 該当データ更新SQLの作成
        /// </summary>
        /// <param name="odbcConn">コネクション</param>
        /// <returns>MakeCmdUpdate()</returns>
        private static OdbcCommand MakeCmdUpdate(OdbcConnection odbcConn)
        {
            // SQLの作成
            string strSql;
            // Only the name, print flag and dummy come from the entry; every other column is
            // overwritten with fixed literals, including the registration and update timestamps of
            // an existing row.
            strSql = "";
            strSql += " UPDATE N1030_DATASBTTBL";
            strSql += "   SET N1030_EXCELTEMP= '',";
            strSql += "   N1030_DATASBTNM= ?,";
            strSql += "   N1030_PRINTUSEKBN= ?,";
            strSql += "   N1030_CONVUSEKBN= '0',";
            strSql += "   N1030_RECSIZE= 0,";
            strSql += "   N1030_SYSUSERID= 'NAA01',";
            strSql += "   N1030_SYSREGDATE= #2021/08/23 00:00:00#,";
            strSql += "   N1030_SYSUPDDATE= #2021/08/23 00:00:00#,";
            strSql += "   N1030_DUMMY= ?";
            strSql += "   WHERE";
            strSql += "   N1030_DATASBT = ?";

            // The order matches the four ? markers in the SQL: name, print flag, dummy, then the
            // key in the WHERE clause.
            OdbcCommand cmd = new OdbcCommand(strSql, odbcConn) {
                Parameters = {
                    {"DATASBTNM", OdbcType.Text},
                    {"PRINTUSEKBN", OdbcType.Text},
                    {"DUMMY", OdbcType.Text},
                    {"DATASBT", OdbcType.Text},
                }
            };

            return cmd;

        }

        /// <summary>
        /// 該当データ登録SQLの作成
        /// </summary>
        /// <param name="odbcConn">コネクション</param>
        /// <returns>MakeCmdInsert</returns>
        private static OdbcCommand MakeCmdInsert(OdbcConnection odbcConn)
        {
            // SQLの作成
            string strSql;
            strSql = "";
            strSql += " INSERT INTO N1030_DATASBTTBL(";
            strSql += "   N1030_DATASBT,";
            strSql += "   N1030_DATASBTNM,";
            strSql += "   N1030_EXCELTEMP,";
            strSql += "   N1030_PRINTUSEKBN,";
            strSql += "   N1030_CONVUSEKBN,";
            strSql += "   N1030_RECSIZE,";
            strSql += "   N1030_SYSUSERID, ";
            strSql += "   N1030_SYSREGDATE, ";
            strSql += "   N1030_SYSUPDDATE, ";
            // The fixed values equal those the update writes, so a row ends up with the same
            // contents whether it was inserted or updated.
            strSql += "   N1030_DUMMY) VALUES(?,?,'',?,'0',0,'NAA01',#2021/08/23 00:00:00#,#2021/08/23 00:00:00#,?)";


            // The parameter order follows the VALUES list: key, name, print flag, dummy.
            OdbcCommand cmd = new OdbcCommand(strSql, odbcConn) {
                // パラメータの設定 コレクション (SQL の ? の置換用)
                Parameters = {
                    {"DATASBT", OdbcType.Text},
                    {"DATASBTNM", OdbcType.Text},
                    {"PRINTUSEKBN", OdbcType.Text},
                    {"DUMMY", OdbcType.Text},
                }
            };

            return cmd;

        }

        /// <summary>
        /// 舞データベース戻り値
        /// </summary>
        public enum Result : int
        {
            /// <summary>OK(成功)時の戻り値</summary>
            OK = 0,
            /// <summary>ERROR(失敗)時の戻り値</summary>
            ERROR = 1,
        }

    }
}
