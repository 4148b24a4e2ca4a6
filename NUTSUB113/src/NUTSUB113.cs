/*
 * Registers a fixed set of data-type codes and their names into two master tables over ODBC, then
 * writes a timestamped error log or deletes the old one, and exits with 0 on success or 1 on
 * failure. Main refuses to run while another process of the same name exists, then calls DBSetup,
 * which returns an empty string on success or an exception message on failure. DBSetup builds
 * select, update and insert commands for each table and upserts every pair inside one transaction.
 * It commits only after both tables are done, so either all twelve rows are written or none are.
 */
using System;
using System.Data.Odbc;
using System.Diagnostics;
using System.IO;
using NUTSUB113.Properties;

namespace NUTSUB113
{
    internal class NUTSUB113
    {
        /// <summary>結果終了値</summary>
        public enum Result
        {
            /// <summary>正常</summary>
            OK = 0,
            /// <summary>異常</summary>
            ERROR = 1
        }

        /// <summary>データ種別コードとデータ種別名称の組</summary>
        public struct ServiceSBT
        {
            /// <summary>
            /// Data-type code; it is the lookup key in both master tables and fills the DATASBT
            /// parameter.
            /// </summary>
            public string strDataBt;
            /// <summary>
            /// Display name written to the name column; it fills the DATASBTNM parameter.
            /// </summary>
            public string strDatasBtnm;

            /// <summary>
            /// Sets both fields so the array initializers in DBSetup can build each pair in one
            /// expression.
            /// </summary>
            public ServiceSBT(string DataBt, string DatasBtnm)
            {
                this.strDataBt = DataBt;
                this.strDatasBtnm = DatasBtnm;
            }
        }

        /// <summary>
        /// The log sits in the application's base directory, so its place does not depend on the
        /// current working directory.
        /// </summary>
        private static readonly string ERR_LOG_FILE = System.IO.Path.Combine(
            System.AppDomain.CurrentDomain.BaseDirectory, "NUTSUB113.log");

        /// <summary>データベースセットアップ ユーザ処理群</summary>
        /// <remarks>
        /// <para>  引　　数: なし</para>
        /// <para>  戻り値　: 正常終了時0、異常終了時1</para>
        /// </remarks>
        private static int Main()
        {
            // Empty means success; Main decides both the log action and the exit code from this
            // one value.
            var log = string.Empty;

            // The process list includes this process itself, so a count above one means another
            // instance is already running; that case exits with 1 without touching the database or
            // the log.
            if (Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName).Length - 1 > 0)
                return 1;

            try
            {
                // DBSetup catches its own database errors, so this catch only sees failures raised
                // outside its inner try, such as while building the connection or commands.
                log = DBSetup();
            }
            catch(Exception ex)
            {
                log = ex.Message;
            }

            // ログ出力
            try
            {
                if (string.IsNullOrEmpty(log))
                {
                    // A successful run removes any log left by an earlier failure, so the file
                    // only exists after a failed run.
                    System.IO.File.Delete(ERR_LOG_FILE);
                }
                else
                {
                    // This StreamWriter constructor overwrites any existing file, so the log holds
                    // only the latest failure.
                    using (StreamWriter sw = new StreamWriter(ERR_LOG_FILE))
                    {
                        // The timestamp and a trailing space come directly before the message, and
                        // no line break is added.
                        sw.Write(DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss "));
                        sw.Write(log);
                        sw.Flush();
                        sw.Close();
                    }
                }
            }
            catch (Exception)
            {
                // 処理なし(ログが出力できなかっただけ)
            }

            // Exit code: 0 when no message was produced, otherwise 1, matching the Result enum
            // values.
            return string.IsNullOrEmpty(log) ? 0 : 1;
        }

        /// <summary>データベースセットアップ</summary>
        /// <remarks>
        /// <para>  引　　数: なし</para>
        /// <para>  戻り値　: ユーザ処理固有のメッセージ</para>
        /// </remarks>
        private static string DBSetup()
        {
            // Stays empty unless the catch below stores an exception message, which becomes the
            // return value.
            string strMessage = string.Empty;
            const string connString = "DSN=N_DensoDB";

            //対象SBT抽出
            ServiceSBT[] tServiceSBT = 
			{
                new ServiceSBT("5K1", "原案作成委託料異動連絡票情報"), 
                new ServiceSBT("5K2", "原案作成委託料訂正連絡票情報"), 
                new ServiceSBT("5K3", "原案作成委託料更新結果情報"), 
                new ServiceSBT("5K4", "原案作成委託料台帳情報"), 
                new ServiceSBT("164", "介護予防支援費原案作成委託料明細表"), 
                new ServiceSBT("165", "介護予防ケアマネジメント費原案作成委託料明細表"), 
                new ServiceSBT("643", "介護予防支援費原案作成委託料明細表（公費負担者分）"), 
                new ServiceSBT("644", "介護予防ケアマネジメント費原案作成委託料明細表（公費負担者分）")
			};

            //対象SBT抽出
            ServiceSBT[] prtDataSBT = 
			{
                new ServiceSBT("E20", "未登録エラーリスト（原案作成委託料異動連絡票）"), 
                new ServiceSBT("E21", "原案作成委託料情報エラーリスト（兼訂正票）（基本）"), 
                new ServiceSBT("E22", "原案作成委託料情報エラーリスト（兼訂正票）（保険者単位・証記載保険者単位）"), 
                new ServiceSBT("E23", "原案作成委託料情報エラーリスト（兼訂正票）（事業所単位）")
			};

            // The using block disposes the connection even when the catch below also fails or
            // swallows an error.
            using (OdbcConnection cn = new OdbcConnection())
            {
                cn.ConnectionString = connString;
                OdbcTransaction tn = null;
                // Commands are bound to the connection before it opens; each table gets its own
                // select, update and insert trio, reused for every pair.
                OdbcCommand cmdQuery = MakeCmdQueryN1030(cn);
                OdbcCommand cmdUpdate = MakeCmdUpdateN1030(cn);
                OdbcCommand cmdInsert = MakeCmdInsertN1030(cn);

                OdbcCommand prtDataQuery = MakeCmdQueryN2030(cn);
                OdbcCommand prtDataUpdate = MakeCmdUpdateN2030(cn);
                OdbcCommand prtDataInsert = MakeCmdInsertN2030(cn);

                try
                {
                    cn.Open();
                    // One transaction covers both tables, so a failure in the second loop also
                    // undoes rows written by the first.
                    tn = cn.BeginTransaction();

                    //1.1.1) マスタ登録
                    cmdQuery.Transaction = tn;
                    // A command run on a connection with a pending local transaction must carry
                    // that transaction, so every command is assigned before use.
                    cmdUpdate.Transaction = tn;
                    cmdInsert.Transaction = tn;

                    foreach (ServiceSBT sbt in tServiceSBT)
                    {
                        // The select has only the DATASBT placeholder, so it is set directly
                        // rather than through SetParamToCmd.
                        cmdQuery.Parameters["DATASBT"].Value = sbt.strDataBt;

                        OdbcDataReader reader = cmdQuery.ExecuteReader();
                        // Only whether a row exists matters; the row's content is never read. For
                        // example, if a row with code 5K1 exists, its name and fixed columns are
                        // updated; otherwise a new row is inserted.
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
                        // Closing the reader each pass frees the connection before the next select
                        // runs.
                        reader.Close();
                    }

                    //1.2.1) マスタ登録
                    prtDataQuery.Transaction = tn;
                    prtDataUpdate.Transaction = tn;
                    prtDataInsert.Transaction = tn;

                    foreach (ServiceSBT sbt in prtDataSBT)
                    {
                        prtDataQuery.Parameters["DATASBT"].Value = sbt.strDataBt;

                        OdbcDataReader reader = prtDataQuery.ExecuteReader();
                        if (reader.HasRows)
                        {
                            SetParamToCmd(prtDataUpdate, sbt);
                            prtDataUpdate.ExecuteNonQuery();
                        }
                        else
                        {
                            SetParamToCmd(prtDataInsert, sbt);
                            prtDataInsert.ExecuteNonQuery();
                        }
                        reader.Close();
                    }

                    // Commit happens only after all twelve pairs have been upserted.
                    tn.Commit();
                    cn.Close();
                }
                catch (Exception ex)
                {
                  //ログ残し

                  strMessage = ex.Message;

                  try
                  {
                    // Rollback and close errors are swallowed, so the original message is still
                    // returned.
                    tn.Rollback();
                    cn.Close();
				  }
                  catch (Exception)
                  {
                    // ロールバックで失敗したときは本来なら例外を出したほうが良いが
                    // 例外処理の中なので例外を抑止する。
                  }
                }
            }

            return strMessage;
        }

        /// <summary>
        /// Parameters are looked up by name, so the same helper fills both update and insert even
        /// though their placeholders come in different orders.
        /// </summary>
        private static void SetParamToCmd(OdbcCommand cmd, ServiceSBT sbt)
        {
            cmd.Parameters["DATASBT"].Value = sbt.strDataBt;
            cmd.Parameters["DATASBTNM"].Value = sbt.strDatasBtnm;
        }

        private static OdbcCommand MakeCmdQueryN1030(OdbcConnection odbcConn)
        {
            // Fragments are joined with no separator, so each one starts with spaces to keep the
            // SQL tokens apart.
            var sb = new System.Text.StringBuilder(1024);

            //データ種別マスタをデータ種別で取得
            sb.Append(string.Format(" SELECT   *"));
            sb.Append(string.Format("   FROM N1030_DATASBTTBL"));
            sb.Append(string.Format("  WHERE        N1030_DATASBT = ?"));

            OdbcCommand cmd = new OdbcCommand(sb.ToString(), odbcConn);
            // ODBC binds '?' placeholders by position, and here there is only one.
            cmd.Parameters.Add("DATASBT", OdbcType.Text);
            return cmd;
        }

        private static OdbcCommand MakeCmdUpdateN1030(OdbcConnection odbcConn)
        {
            var sb = new System.Text.StringBuilder(1024);

            //データ種別マスタをUPDATE
            sb.Append(string.Format(" UPDATE N1030_DATASBTTBL"));
            // Every column except the name is reset to fixed constants, so rerunning the tool
            // returns an existing row to the same values an insert would give.
            sb.Append(string.Format("   SET N1030_EXCELTEMP= '',"));  //'STRING
            sb.Append(string.Format("   N1030_DATASBTNM= ?,"));       //'STRING
            sb.Append(string.Format("   N1030_PRINTUSEKBN= '0',"));   //'STRING
            sb.Append(string.Format("   N1030_CONVUSEKBN= '0',"));    //'STRING
            sb.Append(string.Format("   N1030_RECSIZE= 0,"));         //'NUMERIC
            sb.Append(string.Format("   N1030_SYSUSERID= 'NAA01',"));         //'STRING
            sb.Append(string.Format("   N1030_SYSREGDATE= #2024/04/24 00:00:00#,"));          //'DATE
            sb.Append(string.Format("   N1030_SYSUPDDATE= #2024/04/24 00:00:00#,"));          //'DATE
            sb.Append(string.Format("   N1030_DUMMY= ''"));                  //'STRING
            sb.Append(string.Format("   WHERE"));
            sb.Append(string.Format("   N1030_DATASBT = ?"));                //'STRING

            OdbcCommand cmd = new OdbcCommand(sb.ToString(), odbcConn);
            // Positional binding: the name placeholder in SET comes before the key in WHERE, so
            // DATASBTNM must be added first. Swapping these lines would write the code into the
            // name column.
            cmd.Parameters.Add("DATASBTNM", OdbcType.Text);
            cmd.Parameters.Add("DATASBT", OdbcType.Text);
            return cmd;
        }

        private static OdbcCommand MakeCmdInsertN1030(OdbcConnection odbcConn)
        {
            var sb = new System.Text.StringBuilder(1024);

            //データ種別マスタにINSERT
            sb.Append(string.Format(" INSERT INTO N1030_DATASBTTBL("));
            sb.Append(string.Format("   N1030_DATASBT,"));             //'STRING
            sb.Append(string.Format("   N1030_DATASBTNM,"));         //'STRING
            sb.Append(string.Format("   N1030_EXCELTEMP,"));        //'STRING
            sb.Append(string.Format("   N1030_PRINTUSEKBN,"));        //'STRING
            sb.Append(string.Format("   N1030_CONVUSEKBN,"));         //'STRING
            sb.Append(string.Format("   N1030_RECSIZE,"));               //'NUMERIC
            sb.Append(string.Format("   N1030_SYSUSERID,"));          //'STRING
            sb.Append(string.Format("    N1030_SYSREGDATE,"));      //'DATE
            sb.Append(string.Format("    N1030_SYSUPDDATE,"));    //'DATE
            // Only the first two values are placeholders; the rest are literals matching the
            // update's constants.
            sb.Append(string.Format("    N1030_DUMMY) VALUES(?,?,'','0','0',0,'NAA01',#2024/04/24 00:00:00#,#2024/04/24 00:00:00#,'')"));            //'STRING

            OdbcCommand cmd = new OdbcCommand(sb.ToString(), odbcConn);
            // The order follows the column list here, code first and then name, which is the
            // reverse of the update command.
            cmd.Parameters.Add("DATASBT", OdbcType.Text);
            cmd.Parameters.Add("DATASBTNM", OdbcType.Text);
            return cmd;
        }

        private static OdbcCommand MakeCmdQueryN2030(OdbcConnection odbcConn)
        {
            var sb = new System.Text.StringBuilder(1024);

            //印刷データ種別マスタをデータ種別で取得
            sb.Append(string.Format(" SELECT   *"));

            sb.Append(string.Format("   FROM N2030_PRTDATASBTTBL"));
            sb.Append(string.Format("  WHERE        N2030_DATASBT = ?"));

            OdbcCommand cmd = new OdbcCommand(sb.ToString(), odbcConn);
            // Same single-key lookup as the data-type master, against the print-data table.
            cmd.Parameters.Add("DATASBT", OdbcType.Text);
            return cmd;
        }

        private static OdbcCommand MakeCmdUpdateN2030(OdbcConnection odbcConn)
        {
            var sb = new System.Text.StringBuilder(1024);

            sb.Append(string.Format(" UPDATE N2030_PRTDATASBTTBL"));
            sb.Append(string.Format("   SET N2030_EXCELTEMP= '',"));  //'STRING
            sb.Append(string.Format("   N2030_DATASBTNM= ?,"));       //'STRING
            sb.Append(string.Format("   N2030_PRINTUSEKBN= '0',"));   //'STRING
            sb.Append(string.Format("   N2030_CONVUSEKBN= '0',"));    //'STRING
            sb.Append(string.Format("   N2030_RECSIZE= 0,"));         //'NUMERIC
            sb.Append(string.Format("   N2030_SYSUSERID= 'NAA01',"));         //'STRING
            sb.Append(string.Format("   N2030_SYSREGDATE= #2024/04/24 00:00:00#,"));          //'DATE
            sb.Append(string.Format("   N2030_SYSUPDDATE= #2024/04/24 00:00:00#,"));          //'DATE
            sb.Append(string.Format("   N2030_DUMMY= ''"));                  //'STRING
            sb.Append(string.Format("   WHERE"));
            sb.Append(string.Format("   N2030_DATASBT = ?"));                //'STRING

            OdbcCommand cmd = new OdbcCommand(sb.ToString(), odbcConn);
            // As in the data-type master update, SET's name placeholder comes before WHERE's key,
            // so the add order must stay name then code.
            cmd.Parameters.Add("DATASBTNM", OdbcType.Text);
            cmd.Parameters.Add("DATASBT", OdbcType.Text);
            return cmd;
        }

        private static OdbcCommand MakeCmdInsertN2030(OdbcConnection odbcConn)
        {
            var sb = new System.Text.StringBuilder(1024);

            //印刷データ種別マスタにINSERT
            sb.Append(string.Format(" INSERT INTO N2030_PRTDATASBTTBL("));
            sb.Append(string.Format("   N2030_DATASBT,"));             //'STRING
            sb.Append(string.Format("   N2030_DATASBTNM,"));         //'STRING
            sb.Append(string.Format("   N2030_EXCELTEMP,"));        //'STRING
            sb.Append(string.Format("   N2030_PRINTUSEKBN,"));        //'STRING
            sb.Append(string.Format("   N2030_CONVUSEKBN,"));         //'STRING
            sb.Append(string.Format("   N2030_RECSIZE,"));               //'NUMERIC
            sb.Append(string.Format("   N2030_SYSUSERID,"));          //'STRING
            sb.Append(string.Format("    N2030_SYSREGDATE,"));      //'DATE
            sb.Append(string.Format("    N2030_SYSUPDDATE,"));    //'DATE
            // Values mirror the update's constants so the insert and update paths leave identical
            // rows.
            sb.Append(string.Format("    N2030_DUMMY) VALUES(?,?,'','0','0',0,'NAA01',#2024/04/24 00:00:00#,#2024/04/24 00:00:00#,'')"));            //'STRING

            OdbcCommand cmd = new OdbcCommand(sb.ToString(), odbcConn);
            // Code then name, matching the column list order of this insert.
            cmd.Parameters.Add("DATASBT", OdbcType.Text);
            cmd.Parameters.Add("DATASBTNM", OdbcType.Text);
            return cmd;
        }
    }
}
