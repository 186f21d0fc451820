/*
 * Keeps one company's data in its own SQL Server Compact file in a JallaTor folder under the local
 * application data folder. The constructor only builds the path and the connection. Initialize
 * must run before a new company is used, because it creates the file and its three tables.
 * Settings are written update-first and read through getValue, the same single-value reader behind
 * every worker check. Passwords are stored as HashPassword output, and CheckPassword compares
 * hashes. Write failures are shown in a message box and not thrown, so callers cannot tell that a
 * write failed.
 */
using System;
using System.Windows.Forms;
using System.IO;
using System.Data.SqlServerCe;
using System.Data;
using System.Security.Cryptography;
using System.Text;

namespace JallaTor
{
    /// <summary>
    /// One merchant company's SQL Server Compact file, named from the company's id in DBCenter:
    /// Settings (name/value pairs, the company record among them), Workers (local users with a
    /// password hash, security question and permissions) and Transactions (gateway results).
    /// Like DBCenter, every method opens the connection if it is closed; the DataTable getters
    /// leave it open.
    /// </summary>
    public class DBCompany
    {
        /// <summary>
        /// One connection is shared by every method. Each method opens it when it is closed, and
        /// most close it in a finally block.
        /// </summary>
        private SqlCeConnection conn;
        private string connString;
        private string path;

        /// <summary>
        /// These are the name keys of Settings rows. Every value is stored and returned as text.
        /// </summary>
        public static string USERNAME = "userName";
        public static string PASSWORD = "password";
        public static string SOURCEKEY = "sourceKey";
        public static string SOURCEPIN = "sourcePin";
        public static string SWKEY = "swKey";
        public static string INCINVOICE = "incInvoice";
        public static string INVOICE = "invoice";
        public static string COMPANYNAME = "companyName";
        public static string COMPANYTAX = "companyTax";
        public static string COMPANYTAXTYPE = "companyTaxType";
        public static string CHECKDETAILCOLLAPSE = "checkDetailCollapse";
        public static string CHECKNOTESCOLLAPSE = "checkNotesCollapse";
        public static string PRINTFULLPAGE = "printFullPage";
        public static string PRINTFONT = "printFont";
        public static string PRINTLOGOURL = "printLogoURL";
        public static string PRINTFONTSIZE = "printFontSize";
        public static string PRINTLOGOHEIGHT = "printLogoHeight";
        public static string PRINTLOGOWIDTH = "printLogoWidth";

        /// <summary>
        /// This one list drives the table's columns, the insert and the select. AddTransaction's
        /// values array must list the fields in the same order, so a new field has to be added at
        /// the same position in both.
        /// </summary>
        private static string[] TRANSCOLUMNS = { "transId", "amount", "authCode", "avsResult", "avsResultCode", "batchId", "cardNum", "cardHolder", "cvvResult", "cvvResultCode", "errorCode", "errorReason", "invoice", "orderId", "poNum", "status", "tax", "tip", "transDate", "transDesc", "txnType", "userName" };

        public DBCompany(string mdb)
        {
            string userAppDataPath = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData);
            string dataFolder = System.IO.Path.Combine(userAppDataPath, "JallaTor");
            // For example, mdb "12" gives "company_12.sdf" inside the JallaTor folder.
            path = System.IO.Path.Combine(dataFolder, "company_" + mdb + ".sdf");

            if (!Directory.Exists(dataFolder))
                Directory.CreateDirectory(dataFolder);

            // The path is quoted, so folder names with spaces or semicolons stay inside the
            // DataSource value.
            connString = string.Format("DataSource=\"{0}\";", path);
            conn = new SqlCeConnection(connString);
        }

        /// <summary>
        /// A missing file gets a database and its tables; an existing file is left as it is.
        /// </summary>
        public void Initialize()
        {
            if (!File.Exists(path))
            {
                SqlCeEngine en = new SqlCeEngine(connString);
                en.CreateDatabase();
                // CreateDatabase makes an empty file, and CreateTables then opens the connection
                // on it to add the tables.
                CreateTables();
            }
        }

        private void CreateTables()
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            SqlCeCommand com;
            // Settings has no key on name. Names stay unique only because setSetting updates
            // before it inserts.
            string query1 = "create table Settings (name nvarchar (100) not null, value nvarchar (1000))";
            // The name is the primary key. Permission columns hold text, which getPermission
            // compares against "yes".
            string query2 = "create table Workers (name nvarchar (100) primary key, password nvarchar (100), role nvarchar (100), question nvarchar (200), answer nvarchar (200), sales nvarchar (10), authonly nvarchar (10), credit nvarchar (10), void nvarchar (10), postauth nvarchar (10), capture nvarchar (10), echeck nvarchar (10), reports nvarchar (10), devicemanager nvarchar (10))";
            // For columns {a, b}, this builds "create table Transactions (t_id int not null
            // identity(1,1), a nvarchar (200), b nvarchar (200), primary key (t_id))". The
            // trailing " nvarchar (200)" types the last column, which the join leaves bare.
            string query3 = "create table Transactions (t_id int not null identity(1,1), " + string.Join(" nvarchar (200), ", TRANSCOLUMNS) + " nvarchar (200), primary key (t_id))";

            // The statements run in order. If one fails, the remaining ones are skipped, the error
            // is shown, and the connection is still closed.
            try
            {
                com = new SqlCeCommand(query1, conn);
                com.ExecuteNonQuery();

                com = new SqlCeCommand(query2, conn);
                com.ExecuteNonQuery();

                com = new SqlCeCommand(query3, conn);
                com.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to create tables.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();    }
        }

        /// <summary>
        /// Closes the connection and deletes the company's file.
        /// </summary>
        public void RemoveDatabase()
        {
            // Closing first means this object's connection no longer has the file open when the
            // delete runs.
            conn.Close();
            try
            {
                File.Delete(path);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to remove the database.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        /// <summary>
        /// Update first, insert when no row was changed, as DBCenter.setSetting.
        /// </summary>
        public void setSetting(string sName, string sValue)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = "update Settings set value=@sValue where name=@sName";
            cmd.Parameters.Add(new SqlCeParameter("@sValue", sValue));
            cmd.Parameters.Add(new SqlCeParameter("@sName", sName));

            try
            {
                // i counts the updated rows. Zero means no row has this name yet, so one is
                // inserted. If several rows share the name, all of them are updated.
                int i = cmd.ExecuteNonQuery();
                if (i < 1)
                {
                    // The insert uses a fresh command with its own parameters. They are bound by
                    // name, so the order of Add does not matter.
                    cmd = conn.CreateCommand();
                    cmd.CommandType = System.Data.CommandType.Text;
                    cmd.CommandText = "insert into Settings (name, value) values (@sName, @sValue)";
                    cmd.Parameters.Add(new SqlCeParameter("@sValue", sValue));
                    cmd.Parameters.Add(new SqlCeParameter("@sName", sName));
                    cmd.ExecuteNonQuery();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to update settings.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();   }
        }

        /// <summary>
        /// Returns "" for a missing name, a NULL value and any read error.
        /// </summary>
        public string getSetting(string sName)
        {
            // select * is used so getValue can find the "value" column by name.
            return getValue("select * from Settings where name = @name", sName, "value");
        }

        /// <summary>
        /// The record's name is the COMPANYNAME setting, the name DBCenter knows the company by;
        /// the other fields are settings of their own.
        /// </summary>
        public Company getCompany()
        {
            // Each field is a separate read that opens and closes the connection. A field never
            // set reads as "".
            Company c = new Company();
            c.Name = getSetting(COMPANYNAME);
            c.Address = getSetting("companyAddress");
            c.City = getSetting("companyCity");
            c.State = getSetting("companyState");
            c.Zip = getSetting("companyZip");
            c.Phone = getSetting("companyPhone");
            return c;
        }

        public void setCompany(Company c)
        {
            // These are six independent writes. If one fails, it shows its own message box and the
            // remaining writes still run.
            setSetting(COMPANYNAME, c.Name);
            setSetting("companyAddress", c.Address);
            setSetting("companyCity", c.City);
            setSetting("companyState", c.State);
            setSetting("companyZip", c.Zip);
            setSetting("companyPhone", c.Phone);
        }

        /// <summary>
        /// SHA-256 of the UTF-8 text, as lowercase hex. Workers keep only this, and the PASSWORD
        /// setting keeps the portal password in the same form.
        /// </summary>
        public static string HashPassword(string password)
        {
            using (SHA256 sha = SHA256.Create())
            {
                // SHA-256 gives 32 bytes, so the result is always 64 characters. "x2" pads each
                // byte to two digits, so byte 10 becomes "0a".
                byte[] hash = sha.ComputeHash(Encoding.UTF8.GetBytes(password));
                StringBuilder sb = new StringBuilder();
                foreach (byte b in hash)
                    sb.Append(b.ToString("x2"));
                return sb.ToString();
            }
        }

        /// <summary>
        /// The name is the key, so adding a name already stored fails and shows the error.
        /// </summary>
        public void AddWorker(string name, string password, string role, string securityQuestion, string securityAnswer, string sales, string authonly, string credit, string @void, string postauth, string capture, string echeck, string reports, string devicemanager)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = "insert into Workers (name, password, role, question, answer, sales, authonly, credit, void, postauth, capture, echeck, reports, devicemanager) values (@name, @password, @role, @question, @answer, @sales, @authonly, @credit, @void, @postauth, @capture, @echeck, @reports, @devicemanager)";
            cmd.Parameters.Add(new SqlCeParameter("@name", name));
            // The caller passes plain text, and only its hash reaches the table.
            cmd.Parameters.Add(new SqlCeParameter("@password", HashPassword(password)));
            cmd.Parameters.Add(new SqlCeParameter("@role", role));
            cmd.Parameters.Add(new SqlCeParameter("@question", securityQuestion));
            cmd.Parameters.Add(new SqlCeParameter("@answer", securityAnswer));
            cmd.Parameters.Add(new SqlCeParameter("@sales", sales));
            cmd.Parameters.Add(new SqlCeParameter("@authonly", authonly));
            cmd.Parameters.Add(new SqlCeParameter("@credit", credit));
            cmd.Parameters.Add(new SqlCeParameter("@void", @void));
            cmd.Parameters.Add(new SqlCeParameter("@postauth", postauth));
            cmd.Parameters.Add(new SqlCeParameter("@capture", capture));
            cmd.Parameters.Add(new SqlCeParameter("@echeck", echeck));
            cmd.Parameters.Add(new SqlCeParameter("@reports", reports));
            cmd.Parameters.Add(new SqlCeParameter("@devicemanager", devicemanager));

            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to add the user.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();   }
        }

        /// <summary>
        /// For the portal login, whose password is kept already hashed. A stored name gets the new
        /// hash and role (as setSetting, update first); a new one is inserted without permissions.
        /// </summary>
        public void AddHashedWorker(string name, string passwordHash, string role)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            // passwordHash is stored as given, with no further hashing. A row inserted below has
            // NULL permission columns, which getPermission reads as "no".
            cmd.CommandText = "update Workers set password=@password, role=@role where name=@name";
            cmd.Parameters.Add(new SqlCeParameter("@password", passwordHash));
            cmd.Parameters.Add(new SqlCeParameter("@role", role));
            cmd.Parameters.Add(new SqlCeParameter("@name", name));

            try
            {
                int i = cmd.ExecuteNonQuery();
                if (i < 1)
                {
                    cmd = conn.CreateCommand();
                    cmd.CommandType = System.Data.CommandType.Text;
                    cmd.CommandText = "insert into Workers (name, password, role) values (@name, @password, @role)";
                    cmd.Parameters.Add(new SqlCeParameter("@name", name));
                    cmd.Parameters.Add(new SqlCeParameter("@password", passwordHash));
                    cmd.Parameters.Add(new SqlCeParameter("@role", role));
                    cmd.ExecuteNonQuery();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to add the user.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();   }
        }

        /// <summary>
        /// Password, question and answer are left unchanged. An unknown name updates no row and
        /// shows no message.
        /// </summary>
        public void UpdateWorker(string name, string role, string sales, string authonly, string credit, string voids, string postauth, string capture, string echeck, string reports, string devicemanager)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = "update Workers set role=@role, sales=@sales, authonly=@authonly, credit=@credit, void=@void, postauth=@postauth, capture=@capture, echeck=@echeck, reports=@reports, devicemanager=@devicemanager where name=@name";
            cmd.Parameters.Add(new SqlCeParameter("@role", role));
            cmd.Parameters.Add(new SqlCeParameter("@sales", sales));
            cmd.Parameters.Add(new SqlCeParameter("@authonly", authonly));
            cmd.Parameters.Add(new SqlCeParameter("@credit", credit));
            cmd.Parameters.Add(new SqlCeParameter("@void", voids));
            cmd.Parameters.Add(new SqlCeParameter("@postauth", postauth));
            cmd.Parameters.Add(new SqlCeParameter("@capture", capture));
            cmd.Parameters.Add(new SqlCeParameter("@echeck", echeck));
            cmd.Parameters.Add(new SqlCeParameter("@reports", reports));
            cmd.Parameters.Add(new SqlCeParameter("@devicemanager", devicemanager));
            cmd.Parameters.Add(new SqlCeParameter("@name", name));

            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to update the user.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();   }
        }

        /// <summary>
        /// The plain-text password is hashed before storing. An unknown user changes nothing, and
        /// no message is shown.
        /// </summary>
        public void setPassword(string user, string password)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = "update Workers set password=@password where name=@name";
            cmd.Parameters.Add(new SqlCeParameter("@password", HashPassword(password)));
            cmd.Parameters.Add(new SqlCeParameter("@name", user));

            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to update the password.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();   }
        }

        public void RemoveWorker(string name)
        {
            removeWorkers("delete from Workers where name=@name", name);
        }

        public void RemoveUsers()
        {
            // Passing null makes removeWorkers add no parameter, since this query has no @name.
            removeWorkers("delete from Workers", null);
        }

        private void removeWorkers(string query, string name)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = query;
            // The parameter is added only when a name is given, so the unfiltered delete is not
            // sent a parameter it lacks.
            if (name != null)
                cmd.Parameters.Add(new SqlCeParameter("@name", name));

            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to remove users.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();   }
        }

        /// <summary>
        /// One column of the user's Workers row; "" when there is no such user or column, the
        /// value is NULL, or the query fails.
        /// </summary>
        private string getWorkerValue(string user, string column)
        {
            return getValue("select * from Workers where name = @name", user, column);
        }

        /// <summary>
        /// The column of the first row the query finds for @name; "" when there is none, the
        /// value is NULL, or the query fails.
        /// </summary>
        private string getValue(string query, string name, string column)
        {
            string value = "";

            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            try
            {
                SqlCeCommand cmd = conn.CreateCommand();
                cmd.CommandType = System.Data.CommandType.Text;
                cmd.CommandText = query;
                cmd.Parameters.Add(new SqlCeParameter("@name", name));
                // ReadFirst needs a scrollable result set, which is why this option is passed.
                SqlCeResultSet result = cmd.ExecuteResultSet(ResultSetOptions.Scrollable);
                if (result.HasRows)
                {
                    // GetOrdinal throws for a column name the table lacks. The catch below turns
                    // that into "".
                    int valueOrdinal = result.GetOrdinal(column);
                    result.ReadFirst();
                    // GetString throws on a NULL value, which the catch also turns into "". This
                    // is how unset permission or answer columns read as empty.
                    value = result.GetString(valueOrdinal);
                }
            }
            catch (Exception)
            {
                // Every failure yields "". Callers therefore cannot tell a missing row from a read
                // error.
                value = "";
            }
            finally
            {   conn.Close();   }
            return value;
        }

        /// <summary>
        /// "yes" only when the user's stored permission is "yes"; otherwise, an unknown user or
        /// permission name included, "no".
        /// </summary>
        public string getPermission(string user, string name)
        {
            // The comparison is exact, so a stored "Yes" gives "no".
            return getWorkerValue(user, name).Equals("yes") ? "yes" : "no";
        }

        public string getRole(string user)
        {
            return getWorkerValue(user, "role");
        }

        public bool CheckPassword(string user, string password)
        {
            // An unknown user reads as "", which never equals a 64-character hash, so the check
            // fails.
            return getWorkerValue(user, "password").Equals(HashPassword(password));
        }

        public string getSecurityQuestion(string user)
        {
            return getWorkerValue(user, "question");
        }

        /// <summary>
        /// A user without a stored answer (imported or portal users) never passes.
        /// </summary>
        public bool CheckSecurityAnswer(string user, string answer)
        {
            string stored = getWorkerValue(user, "answer");
            // The answer must match exactly, including letter case and spaces.
            return !stored.Equals("") && stored.Equals(answer);
        }

        public DataTable GetWorkers()
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            DataTable dt = new DataTable();

            // Password, question and answer are not selected, so the returned table never carries
            // them. Rows are sorted by name.
            using (SqlCeDataAdapter da = new SqlCeDataAdapter("SELECT name, role, sales, authonly, credit, void, postauth, capture, echeck, reports, devicemanager FROM Workers order by name ASC", conn))
            {
                da.Fill(dt);
            }

            return dt;
        }

        public void AddTransaction(Transaction t)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            // The order must follow TRANSCOLUMNS. For example, index 0 pairs t.TransID with
            // "@transId".
            string[] values = { t.TransID, t.Amount, t.AuthCode, t.AvsResult, t.AvsResultCode, t.BatchId, t.CardNum, t.CardHolder, t.CvvResult, t.CvvResultCode, t.ErrorCode, t.ErrorReason, t.Invoice, t.OrderId, t.PoNum, t.Status, t.Tax, t.Tip, t.TransDate, t.TransDesc, t.TxnType, t.UserName };
            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            // For columns {a, b}, this builds "insert into Transactions (a, b) values (@a, @b)".
            cmd.CommandText = "insert into Transactions (" + string.Join(", ", TRANSCOLUMNS) + ") values (@" + string.Join(", @", TRANSCOLUMNS) + ")";
            for (int i = 0; i < TRANSCOLUMNS.Length; i++)
                cmd.Parameters.Add(new SqlCeParameter("@" + TRANSCOLUMNS[i], (object)values[i] ?? DBNull.Value));

            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to store the transaction.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();   }
        }

        /// <summary>
        /// One column per Transaction field, in the order they were stored (newest last).
        /// </summary>
        public DataTable GetTransactions()
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            DataTable dt = new DataTable();

            // Only the TRANSCOLUMNS fields are selected, so t_id is used for ordering but is not
            // returned.
            using (SqlCeDataAdapter da = new SqlCeDataAdapter("SELECT " + string.Join(", ", TRANSCOLUMNS) + " FROM Transactions order by t_id ASC", conn))
            {
                da.Fill(dt);
            }

            return dt;
        }
    }
}
