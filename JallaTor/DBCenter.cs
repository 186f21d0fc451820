/*
 * Keeps the application's settings, merchant companies and device configurations in a local SQL
 * Server Compact file under the user's local application data folder. The constructor builds that
 * file and its three tables on first run, or adds serial port columns to an older Devices table on
 * later runs. Each method then uses one shared connection: it opens it only when it is Closed,
 * runs a parameterized command, and in most methods closes it again in a finally block. Write
 * methods report failures in a message box, while lookups swallow errors and return "", false or
 * null instead. Devc carries one Devices row back to callers.
 */
using System;
using System.Windows.Forms;
using System.IO;
using System.Data.SqlServerCe;
using System.Data;

namespace JallaTor
{
    public class DBCenter
    {
        /// <summary>
        /// Single connection shared by every method. Because each method opens it only when State
        /// is Closed, a connection left open by an earlier call is reused rather than opened twice.
        /// </summary>
        private SqlCeConnection conn;
        
        /// <summary>
        /// Combined with the data folder in the constructor, so every instance points at the same
        /// file.
        /// </summary>
        private string dbName = "jallator.sdf";
        public static string SANDBOXURL = "https://sandbox.jallator.com";
        public static string LIVEURL = "https://www.jallator.com";
        /// <summary>
        /// Points to the live gateway by default. Switching to SANDBOXURL is left to callers.
        /// </summary>
        public static string GATEWAYURL = LIVEURL;
        /// <summary>
        /// From here on these are public string constants. Of them, only VERSION is used inside
        /// this class, as a Settings name.
        /// </summary>
        public static string SANDBOX = "sandbox";
        public static string MERCHANTDB = "merchantDB";
        public static string COMPANYNAME = "companyName";
        public static string PRIVILEGE = "privil";
        public static string ISLOGGED = "isLogged";
        public static string USER = "user";
        public static string SWIPERNAME = "Swiper";
        public static string PRINTERNAME = "printer";
        public static string CHECKSCANNERNAME = "checkScanner";
        public static string PINPAD = "pinpad";
        public static string VIVOName = "VIVOpay";

        public static string PRINTERMERCHANT = "printMerchant";
        public static string PRINTERCUSTOMER = "printCustomer";
        public static string VERSION = "version";
        public static string REGISTRYCHECKED = "registryChecked";
        

        public DBCenter()
        {
            // The database always lives under LocalApplicationData\JallaTor.
            string userAppDataPath = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData);
            // Example: with a local application data folder of C:\Users\x\AppData\Local, the file
            // becomes C:\Users\x\AppData\Local\JallaTor\jallator.sdf.
            string dataFolder = System.IO.Path.Combine(userAppDataPath, "JallaTor");
            string path = System.IO.Path.Combine(dataFolder, dbName);

            
            // The folder must exist before SqlCeEngine can create the file inside it.
            if (!Directory.Exists(dataFolder))
                Directory.CreateDirectory(dataFolder);

            // The path is quoted so that a folder containing spaces stays one DataSource value.
            string connString = string.Format("DataSource=\"{0}\";", path);
            // The connection is built before the existence check so that both branches, including
            // CreateTables and setSetting, can use it.
            conn = new SqlCeConnection(connString);

            // First run only: the database file is created, then its tables, then the version row.
            if (!File.Exists(path))
            {
                SqlCeEngine en = new SqlCeEngine(connString);
                en.CreateDatabase();
                CreateTables();

                // CreateTables has closed the connection by now, and setSetting reopens it. On an
                // empty Settings table its update affects 0 rows, so this becomes an insert. Only
                // new databases get this row here, which is why checkVersion falls back to "1.0".
                setSetting(VERSION, "1.0");
                
            }
            else
            {
                // Existing database: ExecuteResultSet needs an open connection. This branch never
                // closes it, so the next method call finds it already open.
                if (conn.State == ConnectionState.Closed)
                {
                    conn.Open();
                }

                // Any failure here, such as a missing Devices table, is silently ignored and
                // construction still succeeds.
                try
                {
                    
                        SqlCeCommand cmd = conn.CreateCommand();
                        cmd.CommandType = System.Data.CommandType.Text;
                        cmd.CommandText = "select * from Devices";
                        SqlCeResultSet result = cmd.ExecuteResultSet(ResultSetOptions.Scrollable);
                        int numCols = result.ResultSetView.Columns.Length;
                        // CreateTables makes Devices with eight columns, so three or fewer marks
                        // an older layout without the serial columns. Any count above three leaves
                        // the table untouched.
                        if (numCols <= 3)
                        {
                            //found columns count less then 4, add new columns for the new version
                            try
                            {
                                result.Close();
                                // Rows that already exist get NULL in the four new columns.
                                SqlCeCommand com = new SqlCeCommand("alter table Devices ADD baudRate nvarchar(100), dataBits nvarchar(100), parity nvarchar(100), stopBits nvarchar(100)", conn);
                                com.ExecuteNonQuery();
                            }
                            catch (SqlCeException ex)
                            {
                                MessageBox.Show(ex.Message, "Unable to create tables.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            }
                            catch (Exception ex)
                            {
                                MessageBox.Show(ex.Message, "Unable to create tables.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                            }
                        }
                    
                }
                catch (Exception)
                {
                }
            }


        }

        /// <summary>
        /// Returns the stored version, or "1.0" when getSetting yields "". That covers both a
        /// missing row and a read error.
        /// </summary>
        private string checkVersion()
        {
            string v = getSetting(VERSION);
            if (v.Equals(""))
            {
                return "1.0";
            }
            else return v;
        }
       

        /// <summary>
        /// Runs the three CREATE statements in order inside one try. If one fails, the ones after
        /// it are skipped, a message box is shown, and the connection is closed in finally. Nothing
        /// guards against the tables already existing.
        /// </summary>
        private void CreateTables()
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            SqlCeCommand com;
            // name has no key or unique constraint. One row per name is kept only by setSetting,
            // which updates before it inserts.
            string query1 = "create table Settings (name nvarchar (100) not null, value nvarchar (100))";
            // c_id is an identity starting at 1 and rising by 1. companyName is not unique, so the
            // same name can appear on several rows.
            string query2 = "create table Companies (c_id int not null identity(1,1), companyName nvarchar (100) not null,userName nvarchar (100), isSandbox nvarchar (100),  primary key (c_id))";
            // deviceName is the primary key, so inserting a second device with the same name
            // fails.
            string query3 = "create table Devices (deviceName nvarchar (100) primary key, deviceType nvarchar (100), deviceIP nvarchar (200), portName nvarchar (100), baudRate nvarchar(100), dataBits nvarchar(100), parity nvarchar(100), stopBits nvarchar(100))";

            try
            {
                com = new SqlCeCommand(query1, conn);
                com.ExecuteNonQuery();

                com = new SqlCeCommand(query2, conn);
                com.ExecuteNonQuery();

                com = new SqlCeCommand(query3, conn);
                com.ExecuteNonQuery();
            }
            catch (SqlCeException ex)
            {
                MessageBox.Show(ex.Message, "Unable to create tables.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to create tables.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();    }
        }

        /// <summary>
        /// Inserts one company row and lets c_id be generated. isSandbox is stored as whatever
        /// string the caller passes. Duplicate names are accepted. On failure a message box appears
        /// and no exception reaches the caller.
        /// </summary>
        public void AddCompany(string companyName, string userName, string isSandbox)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = "insert into Companies (companyName,userName, isSandbox) values (@companyName, @userName, @isSandbox)";
            cmd.Parameters.Add(new SqlCeParameter("@companyName", companyName));
            cmd.Parameters.Add(new SqlCeParameter("@userName", userName));
            cmd.Parameters.Add(new SqlCeParameter("@isSandbox", isSandbox));

            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to create new Company.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();    }
        }

        /// <summary>
        /// Deletes every row whose companyName matches. If nothing matches, 0 rows are removed and
        /// no message is shown.
        /// </summary>
        public void removeCompany(string companyName)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = "delete from Companies where companyName = @companyName";
            cmd.Parameters.Add(new SqlCeParameter("@companyName", companyName));
         
            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to remove the company.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();   }
        }

        /// <summary>
        /// Returns true when at least one company has this exact name. Errors also give false, so
        /// false cannot tell "absent" apart from "lookup failed".
        /// </summary>
        public Boolean CheckCompanyName(string company)
        {
            Boolean present = false;

            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            try
            {
                SqlCeCommand cmd = conn.CreateCommand();
                cmd.CommandType = System.Data.CommandType.Text;
                cmd.CommandText = "select * from Companies where companyName = @company";
                cmd.Parameters.Add(new SqlCeParameter("@company", company));
                SqlCeResultSet result = cmd.ExecuteResultSet(ResultSetOptions.Scrollable);
                if (result.HasRows)
                {
                    present = true;
                }
            }
            catch (Exception)
            {
                present = false;
            }
            finally
            {   conn.Close();   }
            return present;
        }

        /// <summary>
        /// Same as CheckCompanyName but matches on userName. Errors also return false.
        /// </summary>
        public Boolean CheckUserName(string userName)
        {
            Boolean present = false;

            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            try
            {
                SqlCeCommand cmd = conn.CreateCommand();
                cmd.CommandType = System.Data.CommandType.Text;
                cmd.CommandText = "select * from Companies where userName = @userName";
                cmd.Parameters.Add(new SqlCeParameter("@userName", userName));
                SqlCeResultSet result = cmd.ExecuteResultSet(ResultSetOptions.Scrollable);
                if (result.HasRows)
                {
                    present = true;
                }
            }
            catch (Exception)
            {
                present = false;
            }
            finally
            {   conn.Close();   }
            return present;
        }

        /// <summary>
        /// Returns a single companyName column sorted ascending. There is no try here, so
        /// exceptions reach the caller. Fill leaves an already open connection open, so the next
        /// method reuses it.
        /// </summary>
        public DataTable GetCompanyNames()
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            
            DataTable dt = new DataTable();

            using (SqlCeDataAdapter da = new SqlCeDataAdapter("SELECT companyName FROM Companies order by companyName ASC", conn))
            {
                da.Fill(dt);
            }

            return dt;
        }

        /// <summary>
        /// Renames the company whose c_id equals id. If no row matches, nothing changes and no
        /// message is shown.
        /// </summary>
        public void setCompanyName(string id, string companyName)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = "update Companies set companyName=@companyName where c_id=@id";
            cmd.Parameters.Add(new SqlCeParameter("@companyName", companyName));
            cmd.Parameters.Add(new SqlCeParameter("@id", id));

            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to update company name.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close(); }
        }

        /// <summary>
        /// Returns the c_id of the first matching row as a decimal string; for example, the first
        /// company ever inserted yields "1". It returns "" when the name is absent or the read
        /// fails. With duplicate names, the row chosen is whichever ReadFirst lands on.
        /// </summary>
        public string getCompanyID(string companyName)
        {
            string id = "";

            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            try
            {
                SqlCeCommand cmd = conn.CreateCommand();
                cmd.CommandType = System.Data.CommandType.Text;
                cmd.CommandText = "select * from Companies where companyName = @companyName";
                cmd.Parameters.Add(new SqlCeParameter("@companyName", companyName));
                SqlCeResultSet result = cmd.ExecuteResultSet(ResultSetOptions.Scrollable);
                // HasRows is checked first so that ReadFirst is only called on a non-empty set.
                if (result.HasRows)
                {
                    // nameOrdinal is looked up but not used. Only c_id is read.
                    int nameOrdinal = result.GetOrdinal("companyName");
                    int valueOrdinal = result.GetOrdinal("c_id");
                    result.ReadFirst();
                    id = result.GetInt32(valueOrdinal).ToString();
                }
            }
            catch (Exception)
            {
                id = "";
            }
            finally
            {   conn.Close();   }
            return id;
        }

        /// <summary>
        /// Upsert by name: the UPDATE runs first, and the INSERT runs only when it affected no
        /// rows. Example: the first setSetting("version","1.0") inserts, and a later
        /// setSetting("version","1.1") updates that row. If duplicate rows exist, the UPDATE
        /// changes all of them.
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
                int i = cmd.ExecuteNonQuery();

                if (i < 1)
                {
                    // A new command with fresh parameters is built for the INSERT, rather than
                    // reusing the UPDATE command.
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
        /// Returns the isSandbox string of the first company with this name. It returns "" when
        /// none exists, on error, or when the stored value is NULL, because GetString throws on
        /// NULL and the catch turns that into "".
        /// </summary>
        public string getSandboxStatus(string sCompany)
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
                cmd.CommandText = "select * from Companies where companyName = @sCompany";
                cmd.Parameters.Add(new SqlCeParameter("@sCompany", sCompany));
                SqlCeResultSet result = cmd.ExecuteResultSet(ResultSetOptions.Scrollable);
                if (result.HasRows)
                {
                    int nameOrdinal = result.GetOrdinal("companyName");
                    int valueOrdinal = result.GetOrdinal("isSandbox");
                    result.ReadFirst();
                    value = result.GetString(valueOrdinal);
                }
            }
            catch (Exception)
            {
                value = "";
            }finally
            {   conn.Close();   }
            return value;
        }


        /// <summary>
        /// Returns the value stored under sName, or "" when the row is missing, the value is NULL,
        /// or the query fails. Callers cannot tell an empty stored value apart from these cases.
        /// </summary>
        public string getSetting(string sName)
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
                cmd.CommandText = "select * from Settings where name = @sName";
                cmd.Parameters.Add(new SqlCeParameter("@sName", sName));
                SqlCeResultSet result = cmd.ExecuteResultSet(ResultSetOptions.Scrollable);
                if (result.HasRows)
                {
                    int nameOrdinal = result.GetOrdinal("name");
                    int valueOrdinal = result.GetOrdinal("value");
                    result.ReadFirst();
                    value = result.GetString(valueOrdinal);
                }
            }
            catch (Exception)
            {
                value = "";
            }finally
            {   conn.Close();   }
            return value;
        }

        /// <summary>
        /// Inserts one device with all eight columns. Every value is stored as a string.
        /// </summary>
        public void AddDevice(string sName, string sType, string sIP, string sPort, string sBaudRate, string sDataBits, string sParity, string stopBits)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = "insert into Devices (deviceName, deviceType, deviceIP,portName, baudRate, dataBits, parity, stopBits) values (@sName, @sType ,@sIP, @sPort, @sBaudRate, @sDataBits, @sParity, @stopBits)";
            cmd.Parameters.Add(new SqlCeParameter("@sName", sName));
            cmd.Parameters.Add(new SqlCeParameter("@sType", sType));
            cmd.Parameters.Add(new SqlCeParameter("sIP", sIP));
            cmd.Parameters.Add(new SqlCeParameter("@sPort", sPort));
            cmd.Parameters.Add(new SqlCeParameter("@sBaudRate", sBaudRate));
            cmd.Parameters.Add(new SqlCeParameter("@sDataBits", sDataBits));
            cmd.Parameters.Add(new SqlCeParameter("@sParity", sParity));
            cmd.Parameters.Add(new SqlCeParameter("@stopBits", stopBits));
            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception)
            {
                // On any insert failure the connection is closed, a deviceIP column is added
                // through alterTable, and the same insert is retried once. That retry sits outside
                // any try, so a second failure, such as a duplicate deviceName, propagates to the
                // caller after finally closes the connection.
                conn.Close();
                // If the column already exists, alterTable swallows the error and the retry still
                // runs.
                alterTable("Devices", "deviceIP");
                if (conn.State == ConnectionState.Closed)
                {
                    conn.Open();
                }
                // The retry builds a new command, because the first one is bound to the failed
                // attempt.
                cmd = conn.CreateCommand();
                cmd.CommandType = System.Data.CommandType.Text;
                cmd.CommandText = "insert into Devices (deviceName, deviceType, deviceIP,portName, baudRate, dataBits, parity, stopBits) values (@sName, @sType ,@sIP, @sPort, @sBaudRate, @sDataBits, @sParity, @stopBits)";
                cmd.Parameters.Add(new SqlCeParameter("@sName", sName));
                cmd.Parameters.Add(new SqlCeParameter("@sType", sType));
                cmd.Parameters.Add(new SqlCeParameter("sIP", sIP));
                cmd.Parameters.Add(new SqlCeParameter("@sPort", sPort));
                cmd.Parameters.Add(new SqlCeParameter("@sBaudRate", sBaudRate));
                cmd.Parameters.Add(new SqlCeParameter("@sDataBits", sDataBits));
                cmd.Parameters.Add(new SqlCeParameter("@sParity", sParity));
                cmd.Parameters.Add(new SqlCeParameter("@stopBits", stopBits));
                cmd.ExecuteNonQuery();
            }
            finally
            {   conn.Close();   }
        }

        /// <summary>
        /// Adds an nvarchar(200) column to the named table. Errors, including an existing column or
        /// a missing table, are swallowed, and the connection is closed either way.
        /// </summary>
        public void alterTable(string tableName, string columnName)
        {
            try
            {
                if (conn.State == ConnectionState.Closed)
                {
                    conn.Open();
                }
                SqlCeCommand cmd = conn.CreateCommand();
                // Identifiers are wrapped in square brackets, with any "]" doubled so the name
                // stays one identifier. For example, the table name a]b becomes [a]]b].
                cmd.CommandText = "ALTER TABLE [" + tableName.Replace("]", "]]") + "] ADD [" + columnName.Replace("]", "]]") + "] nvarchar (200)";
                cmd.ExecuteNonQuery();
                conn.Close();
            }
            catch (Exception)
            {
                conn.Close();
            }
        }

        /// <summary>
        /// Deletes the device with this name. Since deviceName is the primary key, at most one row
        /// goes. A missing name removes nothing and raises no message.
        /// </summary>
        public void RemoveDevice(string sName)
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            SqlCeCommand cmd = conn.CreateCommand();
            cmd.CommandType = System.Data.CommandType.Text;
            cmd.CommandText = "delete from Devices where deviceName=@sName";
            cmd.Parameters.Add(new SqlCeParameter("@sName", sName));

            try
            {
                cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to remove device.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            finally
            {   conn.Close();   }
        }

        /// <summary>
        /// Returns a filled Devc, or null when no device has this name or the read fails.
        /// </summary>
        public Devc GetDevice(string name)
        {
            Devc d = null;

            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            try
            {
                SqlCeCommand cmd = conn.CreateCommand();
                cmd.CommandType = System.Data.CommandType.Text;
                cmd.CommandText = "SELECT * FROM Devices WHERE deviceName = @name";
                cmd.Parameters.Add(new SqlCeParameter("@name", name));
                SqlCeResultSet result = cmd.ExecuteResultSet(ResultSetOptions.Scrollable);
                // Ordinals are looked up by column name, so the method does not depend on column
                // order. That matters because the constructor's ALTER appends columns at the end
                // of older tables.
                if (result.HasRows)
                {
                    int typeOrdinal = result.GetOrdinal("deviceType");
                    int portOrdinal = result.GetOrdinal("portName");
                    int ipOrdinal = result.GetOrdinal("deviceIP");
                    int baudRateOrdinal = result.GetOrdinal("baudRate");
                    int dataBitsOrdinal = result.GetOrdinal("dataBits");
                    int parityOrdinal = result.GetOrdinal("parity");
                    int stopBitsOrdinal = result.GetOrdinal("stopBits");
                    // If any of these columns is NULL, GetString throws and the catch returns
                    // null. That includes serial columns on rows that predate the ALTER.
                    result.ReadFirst();
                    d = new Devc();
                    // The name is copied from the argument; the deviceName column is not read
                    // back.
                    d.deviceName = name;
                    d.deviceType = result.GetString(typeOrdinal);
                    d.portName = result.GetString(portOrdinal);
                    d.ipAddressValue = result.GetString(ipOrdinal);
                    d.baudRate = result.GetString(baudRateOrdinal);
                    d.dataBits = result.GetString(dataBitsOrdinal);
                    d.parity = result.GetString(parityOrdinal);
                    d.stopBits = result.GetString(stopBitsOrdinal);

                }
            }
            catch (Exception)
            {
                d = null;
            }
            finally
            {   conn.Close();   }
            return d;
        }

        /// <summary>
        /// Returns every column of every device, unfiltered. As with the other DataTable getters,
        /// exceptions propagate and an open connection stays open.
        /// </summary>
        public DataTable GetDevices()
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            DataTable dt = new DataTable();

            using (SqlCeDataAdapter da = new SqlCeDataAdapter("SELECT * FROM Devices", conn))
            {
                da.Fill(dt);
            }

            return dt;
        }


        /// <summary>
        /// deviceType must equal one of three literal strings exactly. Pin pads are listed together
        /// with swipers.
        /// </summary>
        public DataTable GetSwiperNames()
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            DataTable dt = new DataTable();

            using (SqlCeDataAdapter da = new SqlCeDataAdapter("SELECT deviceName FROM Devices WHERE deviceType='Swiper' OR deviceType='Swiper/Printer' OR deviceType = 'Pin Pad'", conn))
            {
                da.Fill(dt);
            }

            return dt;
        }

        /// <summary>
        /// Returns true when any device has type 'Pin Pad'. Errors give false.
        /// </summary>
        public bool CheckPinPad()
        {
            Boolean present = false;

            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }
            try
            {
                SqlCeCommand cmd = conn.CreateCommand();
                cmd.CommandType = System.Data.CommandType.Text;
                cmd.CommandText = "select deviceName from Devices where deviceType = 'Pin Pad'";
                SqlCeResultSet result = cmd.ExecuteResultSet(ResultSetOptions.Scrollable);
                if (result.HasRows)
                {
                    present = true;
                }
            }
            catch (Exception)
            {
                present = false;
            }
            finally
            {   conn.Close();   }
            return present;
        }


        /// <summary>
        /// A 'Swiper/Printer' device shows up both here and in GetSwiperNames.
        /// </summary>
        public DataTable GetPrinterNames()
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            DataTable dt = new DataTable();

            using (SqlCeDataAdapter da = new SqlCeDataAdapter("SELECT deviceName FROM Devices WHERE deviceType='Printer' OR deviceType='Swiper/Printer'", conn))
            {
                da.Fill(dt);
            }

            return dt;
        }

        /// <summary>
        /// Only the exact type 'CheckScanner' matches.
        /// </summary>
        public DataTable GetCheckScannerNames()
        {
            if (conn.State == ConnectionState.Closed)
            {
                conn.Open();
            }

            DataTable dt = new DataTable();

            using (SqlCeDataAdapter da = new SqlCeDataAdapter("SELECT deviceName FROM Devices WHERE deviceType='CheckScanner'", conn))
            {
                da.Fill(dt);
            }

            return dt;
        }
    }

    /// <summary>
    /// Holds one Devices row for callers, as filled by GetDevice. ipAddressValue holds the deviceIP
    /// column.
    /// </summary>
    public class Devc
    {
        public string deviceName;
        public string deviceType;
        public string portName;
        public string baudRate;
        public string dataBits;
        public string parity;
        public string stopBits;
        public string ipAddressValue;
        /// <summary>
        /// Every field starts as "", so a Devc built outside GetDevice never has null fields.
        /// </summary>
        public Devc()
        {
            deviceName = "";
            deviceType = "";
            portName = "";
            baudRate = "";
            dataBits = "";
            parity = "";
            stopBits = "";
            ipAddressValue = "";
        }
    }
}
