/*
 * Registers a fixed set of data-type master rows in table N1030_DATASBTTBL through the ODBC data
 * source N_DensoDB, as a console program whose exit code is 0 on success and 1 on failure. Main
 * refuses to run while another process with the same name exists, then calls N1030_DBSetup. That
 * method builds a SELECT, an UPDATE and an INSERT command on one connection and, inside one
 * transaction, updates each entry whose key already exists and inserts the rest. Errors come back
 * as a message string rather than an exception, and Main turns that string into the log file and
 * the exit code.
 */
using System;
using System.Data.Odbc;
using System.Diagnostics;
using System.IO;

namespace NUTSUB112
{
    internal class NUTSUB112
    {
        /// <summary>
        /// 実行結果を格納する可能性のある情報
        /// </summary>
        public enum Result
        {
            /// <summary>
            /// These values double as the process exit code that Main returns.
            /// </summary>
            OK=0,
            ERROR=1
        };
        /// <summary>
        /// データ種別のマスタを保持する構造体
        /// </summary>
        public struct ServiceSBT
        {
            /// <summary>
            /// SetParamToCmd feeds each field into a parameter: strDataBt is the key matched
            /// against N1030_DATASBT, and the others fill the name, print-use flag and N1030_DUMMY
            /// columns.
            /// </summary>
            public string strDataBt;
            public string strDatasBtnm;
            public string strPrintUserKbn;
            public string strDummy;

            public ServiceSBT(string DataBt, string DatasBtnm, string UserKbn, string Dummy)
            {
                strDataBt = DataBt;
                strDatasBtnm = DatasBtnm;
                strPrintUserKbn = UserKbn;
                strDummy = Dummy;
            }
        };

        /// <summary>
        /// エラーログファイルパス
        /// </summary>
        private static readonly string ERR_LOG_FILE = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NUTSUB112.log");

        /// <summary>
        /// エントリー
        /// </summary>
        /// <returns>成功:0 失敗:1</returns>
        private static int Main()
        {
            String sErrorMsg = String.Empty;

            // 2重起動防止
            if (Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName).Length - 1 > 0)
            {
                return (int)Result.ERROR;
            }

            //  プログラム実行
            try
            {
                sErrorMsg = N1030_DBSetup();
            }
            catch (Exception ex)
            {
                // An exception escaping N1030_DBSetup is handled like a returned message, so both
                // paths end in the log and exit code 1.
                sErrorMsg = ex.Message;
            }

            // ログ出力
            try
            {
                // On success, any log left by an earlier failed run is removed, and File.Delete
                // does not throw when the file is absent. On failure, StreamWriter opened with
                // only a path truncates the file, so the log holds just a timestamp followed by
                // the latest message.
                if (String.IsNullOrEmpty(sErrorMsg))
                {
                    File.Delete(ERR_LOG_FILE);
                }
                else
                {
                    using (StreamWriter sw = new StreamWriter(ERR_LOG_FILE))
                    {
                        sw.Write(DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss "));
                        sw.Write(sErrorMsg);
                        sw.Flush();
                        sw.Close();
                    }
                }

            }
            catch (Exception)
            {

            }

            // The exit code depends only on the message, so a failure to write or delete the log
            // does not change it.
            return String.IsNullOrEmpty(sErrorMsg) ? (int)Result.OK : (int)Result.ERROR;
        }

        /// <summary>
        /// 障害支援区分認定のデータ種別を設定
        /// </summary>
        /// <returns>エラーメッセージ</returns>
        private static String N1030_DBSetup()
        {
            // This stays empty unless the catch stores an exception message, so an empty return
            // means every row was written and committed.
            String sErrorMsg = String.Empty;

            //ODBC データソース名
            String odbcDsn = "DSN=N_DensoDB";

            //登録データ
            ServiceSBT[] mServiceSBT = { new ServiceSBT("M11", "障害支援区分認定データ", "0", "g14") };


            //ODBCインスタンス生成
            using (OdbcConnection odbcConn = new OdbcConnection())
            {
                //ODBC接続文字列
                odbcConn.ConnectionString = odbcDsn;

                //トランザクション用インスタンス初期化
                OdbcTransaction tran = null;

                //SQLコマンドインスタンス生成
                OdbcCommand cmdSql = MakeCmdQuery(odbcConn);
                // The commands only hold the connection reference, so they can be built before
                // Open. All three are given the transaction afterwards because an ODBC command on
                // a connection with an active transaction must be enlisted in it.
                OdbcCommand cmdUpdate = MakeCmdUpdate(odbcConn);
                OdbcCommand cmdInsert = MakeCmdInsert(odbcConn);

                //SQL実行
                try
                {
                    //ODBC接続
                    odbcConn.Open();

                    // ロールバック用
                    tran = odbcConn.BeginTransaction();

                    cmdSql.Transaction = tran;
                    cmdUpdate.Transaction = tran;
                    cmdInsert.Transaction = tran;

                    // Each entry is an upsert: the SELECT decides whether the key exists, then the
                    // UPDATE or INSERT receives the full entry. With the single entry here, one
                    // row keyed M11 is present either way.
                    for (int cnt = 0; cnt < mServiceSBT.Length; cnt++)
                    {

                        // 存在確認
                        cmdSql.Parameters["DATASBT"].Value = mServiceSBT[cnt].strDataBt;

                        OdbcDataReader rdr = cmdSql.ExecuteReader();
                        // Only row presence matters; the selected columns are never read.
                        if (rdr.HasRows)
                        {
                            //パラメータ設定
                            SetParamToCmd(cmdUpdate, mServiceSBT[cnt]);
                            //SQL実行
                            cmdUpdate.ExecuteNonQuery();
                        }
                        else
                        {
                            //パラメータ設定
                            SetParamToCmd(cmdInsert, mServiceSBT[cnt]);
                            //SQL実行
                            cmdInsert.ExecuteNonQuery();
                        }
                        rdr.Close();
                    }

                    //コミット
                    tran.Commit();

                    //ODBC切断
                    odbcConn.Close();
                }
                catch (Exception ex)
                {
                    // A failure at any step rolls back everything done in this transaction, so no
                    // entry is left half-applied.
                    sErrorMsg = ex.Message;

                    try
                    {
                        // If Open or BeginTransaction threw, tran is still null and this call
                        // throws; the empty catch absorbs that and any rollback or close error,
                        // keeping the first message as the result.
                        tran.Rollback();

                        odbcConn.Close();
                    }
                    catch (Exception)
                    {
                        //無処理
                    }
                }
            }

            return sErrorMsg;
        }

        /// <summary>
        /// SELECT用のODBCSQLコマンド生成
        /// </summary>
        /// <param name="odbcConn"></param>
        /// <returns>ODBCSQLコマンド</returns>
        private static OdbcCommand MakeCmdQuery(OdbcConnection odbcConn)
        {
            // The ? placeholder is bound by position; the name DATASBT only serves as the lookup
            // key used by the loop in N1030_DBSetup.
            OdbcCommand cmd = new OdbcCommand(" SELECT   *   FROM N1030_DATASBTTBL  WHERE        N1030_DATASBT = ?", odbcConn);

            cmd.Parameters.Add("DATASBT", OdbcType.Text);

            return cmd;
        }

        /// <summary>
        /// ODBCSQLコマンドにパラメータを設定する
        /// </summary>
        /// <param name="cmd">パラメータを設定するコマンド</param>
        /// <param name="sbt">設定するパラメータ</param>
        private static void SetParamToCmd(OdbcCommand cmd, ServiceSBT sbt)
        {
            // The command must hold all four named parameters, which only the UPDATE and INSERT
            // commands do; a missing name makes the indexer throw. Assigning by name lets one
            // method serve both commands even though their positional orders differ.
            cmd.Parameters["DATASBT"].Value = sbt.strDataBt;
            cmd.Parameters["DATASBTNM"].Value = sbt.strDatasBtnm; 
            cmd.Parameters["PRINTUSEKBN"].Value = sbt.strPrintUserKbn;
            cmd.Parameters["DUMMY"].Value = sbt.strDummy;
        }

        /// <summary>
        /// 更新用ODBCコマンドを生成する
        /// </summary>
        /// <param name="odbcConn">使用する接続</param>
        /// <returns>ODBCSQLコマンド</returns>
        private static OdbcCommand MakeCmdUpdate(OdbcConnection odbcConn) 
        {
            // Apart from the four parameters, every column gets a fixed literal. An existing row's
            // other columns, including the user id and both timestamps, are therefore overwritten
            // with the same constants the INSERT uses.
            string strSQL = " UPDATE N1030_DATASBTTBL " +
                " SET N1030_EXCELTEMP= '', " +
                "  N1030_DATASBTNM= ?, " +
                "  N1030_PRINTUSEKBN= ?, " +
                "  N1030_CONVUSEKBN= '0', " +
                "  N1030_RECSIZE= 0, " +
                "  N1030_SYSUSERID= 'NAA01', "+
                "  N1030_SYSREGDATE= #2023/01/23 00:00:00#," +
                "  N1030_SYSUPDDATE= #2023/01/23 00:00:00#," +
                "  N1030_DUMMY= ? "+
                "  WHERE "+
                "  N1030_DATASBT = ?";

            //SQLコマンド
            OdbcCommand cmd = new OdbcCommand(strSQL, odbcConn);

            // ODBC binds by position, so this order must follow the ? marks in strSQL: name,
            // print-use flag and dummy from the SET list, then the key for WHERE last.
            cmd.Parameters.Add("DATASBTNM", OdbcType.Text);
            cmd.Parameters.Add("PRINTUSEKBN", OdbcType.Text);
            cmd.Parameters.Add("DUMMY", OdbcType.Text);
            cmd.Parameters.Add("DATASBT", OdbcType.Text);

            return cmd;
        }

        /// <summary>
        /// 挿入用ODBCコマンドを生成する
        /// </summary>
        /// <param name="odbcConn">使用する接続</param>
        /// <returns>ODBCSQLコマンド</returns>
        private static OdbcCommand MakeCmdInsert(OdbcConnection odbcConn)
        {
            // The same fixed literals as the UPDATE are used, so a row ends up identical whether
            // it was inserted or updated.
            string strSQL = " INSERT INTO N1030_DATASBTTBL( "+
                            "  N1030_DATASBT,"+
                            "  N1030_DATASBTNM,"+
                            "  N1030_EXCELTEMP,"+
                            "  N1030_PRINTUSEKBN,"+
                            "  N1030_CONVUSEKBN,"+
                            "  N1030_RECSIZE,"+
                            "  N1030_SYSUSERID,"+
                            "  N1030_SYSREGDATE, "+
                            "  N1030_SYSUPDDATE, "+
                            "  N1030_DUMMY) VALUES(?,?,'',?,'0',0,'NAA01',#2023/01/23 00:00:00#,#2023/01/23 00:00:00#,?)";

            //SQLコマンド
            OdbcCommand cmd = new OdbcCommand(strSQL, odbcConn);

            // These are added in the order of the four ? marks in VALUES: key, name, print-use
            // flag, dummy.
            cmd.Parameters.Add("DATASBT", OdbcType.Text);
            cmd.Parameters.Add("DATASBTNM", OdbcType.Text);
            cmd.Parameters.Add("PRINTUSEKBN", OdbcType.Text);
            cmd.Parameters.Add("DUMMY", OdbcType.Text);

            return cmd;
        }
    }
}
