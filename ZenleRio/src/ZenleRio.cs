/*
 * Wraps one shared MySqlConnection and the routine jobs of a WinForms data-entry program around
 * it. It runs SQL text into DataTables, grids and combo boxes, fetches single values, and
 * increments counters kept in control tables. It also pads and centres text for fixed-width
 * output, spells amounts as Indian-style words, AES-encrypts strings and sends an SMS by HTTP GET.
 * Every database method works on adocn, and openCon is the only place the connection gets
 * conString, so set conString before the first openCon. Some methods open adocn when closed and
 * others close it again (SaveSqlWithoutCommit, GetNextId, GetLastNo, GetNextNo), so no caller can
 * assume it stays open.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Net;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Text;
using System.Windows.Forms;

namespace ZenleRio
{
    /// <summary>
    /// Holds the connection and a scratch counter; every other member works only on its arguments
    /// or on adocn.
    /// </summary>
    public class ZenleRio
    {
        // Variables.
        public MySqlConnection adocn;
        /// <summary>
        /// Read only by openCon, which builds a fresh connection from it; methods that call
        /// adocn.Open themselves reuse whatever connection object adocn holds, so openCon (directly
        /// or through GetDataTable) has to run first.
        /// </summary>
        public string conString;
        /// <summary>
        /// Scratch count of padding spaces, written and read within one call of LeftJustify,
        /// RightJustify or CenterText; it carries no meaning between calls.
        /// </summary>
        private int NoOfSpaces;

        // Constructor.
        public ZenleRio()
        {
            // Gives adocn a non-null value so the State checks in other methods work before
            // openCon has run; this connection has no connection string.
            adocn = new MySqlConnection();
        }

        /// <summary>
        /// Each call builds a new connection object from conString and opens it, so code still
        /// holding the previous adocn reference is no longer using the shared connection.
        /// </summary>
        public void openCon()
        {
            this.adocn = new MySqlConnection();
            this.adocn = new MySqlConnection(this.conString);

            try
            {
                if (this.adocn.State == ConnectionState.Closed)
                {
                    this.adocn.Open();
                }
            }
            catch (Exception ex)
            {
                // If Open fails, the error text is shown in a message box and adocn is left
                // closed; nothing is thrown, so callers carry on with a closed connection.
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// ProperCase upper-cases the first letter of each word and lower-cases the rest, so "rAM
        /// kumar" becomes "Ram Kumar"; the box's own Text is replaced.
        /// </summary>
        public void SetCase(TextBox pctrl) =>
            pctrl.Text = Strings.StrConv(pctrl.Text, VbStrConv.ProperCase, 0);

        /// <summary>
        /// Runs a query and returns its rows as a new DataTable, going through openCon when adocn
        /// is closed, which rebuilds the connection from conString. On any failure the error is
        /// shown in a message box and null is returned, so callers that read .Rows must be ready
        /// for null.
        /// </summary>
        public DataTable GetDataTable(string pStrSql)
        {
            DataTable dataTable1 = default(DataTable);
            // openCon runs only when the connection is closed; an already open adocn is reused as
            // it is.
            if (this.adocn.State == ConnectionState.Closed)
            {
                this.openCon();
            }

            try
            {
                MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(pStrSql, this.adocn);
                DataTable dataTable2 = new DataTable();
                mySqlDataAdapter.Fill(dataTable2);
                // Assigned only after Fill returns, so a partly filled table is never returned.
                dataTable1 = dataTable2;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(ex.Message, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            return dataTable1;
        }

        /// <summary>
        /// Pads ToPadString to MaxLength characters: "L" puts copies of pPadChar on the left, "R"
        /// on the right, and "C" centres with spaces, ignoring pPadChar. The code letter is matched
        /// case-sensitively and any other letter gives null. Text already MaxLength or longer comes
        /// back unchanged. Example: Pad("42", 5, "L", "0") adds 5 - 2 = 3 zeros and gives "00042".
        /// </summary>
        public string Pad(string ToPadString, int MaxLength, string Pad_RLC, string pPadChar)
        {
            string str;
            // Strings.Len treats null as 0, so a null string is padded like an empty one rather
            // than rejected.
            if (Strings.Len(ToPadString) < MaxLength)
            {
                string padding = "";
                if (Operators.CompareString(Pad_RLC, "L", false) == 0)
                {
                    int i;
                    if (Strings.Len(ToPadString) < MaxLength)
                    {
                        // Number of missing positions; pPadChar is appended that many times, so a
                        // two-character pPadChar adds two characters per position and overshoots
                        // MaxLength.
                        int num = checked(MaxLength - Strings.Len(ToPadString));
                        i = 0;
                        while (i < num)
                        {
                            padding += pPadChar;
                            checked { ++i; }
                        }
                    }
                    str = padding + ToPadString;
                }
                else if (Operators.CompareString(Pad_RLC, "R", false) == 0)
                {
                    if (Strings.Len(ToPadString) < MaxLength)
                    {
                        // Same count as in the left branch; here the padding follows the text
                        // instead of preceding it.
                        int num = checked(MaxLength - Strings.Len(ToPadString));
                        for (int i = 0; i < num; ++i)
                            padding += pPadChar;
                    }
                    str = ToPadString + padding;
                }
                else
                {
                    // Starts as null so a code other than L, R or C returns null.
                    str = null;
                    if (Operators.CompareString(Pad_RLC, "C", false) == 0)
                    {
                        string centered = ToPadString;
                        // Left spaces are the whole part of half the gap: with "ab" and MaxLength
                        // 7 the gap is 5, Int(2.5) = 2, giving "  ab". A gap of 1 yields 0 left
                        // spaces, so the text stays as it is at this step.
                        if (Conversion.Int(checked(MaxLength - Strings.Len(ToPadString)) / 2.0) > 0.0)
                            centered = Strings.Space(checked((int)Math.Round(Conversion.Int((double)(MaxLength - Strings.Len(ToPadString)) / 2.0)))) + ToPadString;
                        // The rest of the gap goes on the right: "  ab" is 4 long, so 3 spaces
                        // follow and the result is "  ab   ", exactly 7 characters. Since the text
                        // is shorter than MaxLength on this path, this branch always sets str.
                        if (Strings.Len(centered) < MaxLength)
                            str = centered + Strings.Space(checked(MaxLength - Strings.Len(centered)));
                    }
                }
            }
            else
                str = ToPadString;
            return str;
        }


        /// <summary>
        /// Adds only left spaces, enough to centre the text in Wid columns; no trailing spaces are
        /// added. Math.Round rounds halves to even, so with "ab" and Wid 7 the half gap 2.5 becomes
        /// 2, and with Wid 9 the half gap 3.5 becomes 4. Text as wide as Wid or wider comes back
        /// unchanged. The result is a string typed as object.
        /// </summary>
        public object CenterTextStr(string Inp, int Wid)
        {
            string centered;
            int leftSpaces, paddedLength;
            leftSpaces = checked((int)Math.Round(((double)Wid - Strings.Len(Inp)) / 2.0));
            // Target length for Pad is the text plus its left spaces, so Pad with "L" adds exactly
            // leftSpaces spaces.
            paddedLength = checked(leftSpaces + Strings.Len(Inp));

            if (leftSpaces > 0)
                centered = Pad(Inp, paddedLength, "L", " ");
            else
                centered = Inp;

            return centered;
        }

        /// <summary>
        /// Applies the program's grid look: full-row selection, wrapping rows that size to their
        /// cells, no borders or row headers, coloured column headers with white text, and
        /// alternating row colours. pFont and pHdrHeight take effect only when above 2; the default
        /// 0 keeps an 11-point font and the grid's current header height. Where a property is
        /// assigned twice, the later line decides, so selected rows end up Gold, not Orange.
        /// </summary>
        public void SetGridFormatting(DataGridView Cntrl, int pFont = 0, int pHdrHeight = 0)
        {
            DataGridViewAutoSizeRowsMode autoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells;
            checked
            {
                Cntrl.AutoSizeRowsMode = autoSizeRowsMode;
                Cntrl.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True;
                // Padding arguments are left, top, right, bottom, so cells get 4 pixels above and
                // below the text; SetGridRowHeight reads the vertical part, 4 + 4 = 8.
                Padding padding = new Padding(4, 4, 2, 4);
                Cntrl.RowTemplate.DefaultCellStyle.Padding = padding;
                // The height is worked out from the padding set just above and from the font the
                // grid has when this line runs, before the font chosen from pFont is assigned
                // further down.
                SetGridRowHeight(Cntrl);
                Cntrl.CellBorderStyle = DataGridViewCellBorderStyle.None;
                Cntrl.BackgroundColor = Color.WhiteSmoke;
                Cntrl.DefaultCellStyle.SelectionBackColor = Color.Orange;
                Cntrl.DefaultCellStyle.SelectionForeColor = Color.White;
                Cntrl.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
                Cntrl.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
                Cntrl.AllowUserToResizeColumns = false;
                Cntrl.RowsDefaultCellStyle.BackColor = Color.White;
                Cntrl.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke;
                Cntrl.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
                // Conversion.Val of an int is that int; for values of 2 or less the header keeps
                // the height it already had.
                if (Conversion.Val((object)pHdrHeight) > 2.0)
                    Cntrl.ColumnHeadersHeight = pHdrHeight;
                Cntrl.RowTemplate.DefaultCellStyle.Padding = padding;
                Cntrl.DefaultCellStyle.SelectionBackColor = Color.Gold;
                Cntrl.DefaultCellStyle.SelectionForeColor = Color.White;
                Cntrl.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None;
                Cntrl.ColumnHeadersDefaultCellStyle.ForeColor = Color.White;
                Cntrl.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169);
                Cntrl.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169);
                Cntrl.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246);
                Cntrl.ColumnHeadersDefaultCellStyle.Font = new Font("Century Gothic", 11f, FontStyle.Regular);
                Padding a = new Padding(0, 3, 0, 3);
                Cntrl.ColumnHeadersDefaultCellStyle.Padding = a;
                // Font sizes of 2 or less, including the default 0, fall back to 11 points.
                if (Conversion.Val((object)pFont) > 2.0)
                    Cntrl.DefaultCellStyle.Font = new Font("Century Gothic", (float)pFont);
                else
                {
                    Cntrl.DefaultCellStyle.Font = new Font("Century Gothic", 11f);
                }
                Cntrl.BorderStyle = BorderStyle.None;
                Cntrl.RowHeadersVisible = false;
                // While header visual styles are on, WinForms draws headers in the system theme
                // and ignores the header colours set above; turning them off makes those colours
                // show.
                Cntrl.EnableHeadersVisualStyles = false;
            }
        }


        // Mono neither grows a row for its cell padding nor draws text that does not fit a row, so
        // the rows of a padded grid, those there and those to come, are given a height that fits:
        // at least 30, more where the row template's padding and the font need it.
        public void SetGridRowHeight(DataGridView Cntrl)
        {
            // For example, template padding of 4 top and 4 bottom with a font 20 pixels high gives
            // 8 + 20 + 4 = 32, which beats the floor of 30; a 14-pixel font gives 26, so 30 is
            // used. If DefaultCellStyle.Font is null, the grid's own Font is measured instead.
            int height = Math.Max(30, Cntrl.RowTemplate.DefaultCellStyle.Padding.Vertical + (Cntrl.DefaultCellStyle.Font ?? Cntrl.Font).Height + 4);
            Cntrl.RowTemplate.MinimumHeight = height;
            foreach (DataGridViewRow row in Cntrl.Rows)
                row.MinimumHeight = height;
        }

        /// <summary>
        /// Encrypts the UTF-16 bytes of clearText with AES and returns Base64. Key and IV both come
        /// from Rfc2898DeriveBytes over a fixed passphrase and salt: its first 32 bytes become a
        /// 256-bit key and the next 16 the IV. Decrypt runs the same derivation, so the two agree
        /// without storing anything, and a given text always encrypts to the same Base64 string.
        /// </summary>
        public string Encrypt(string clearText)
        {
            byte[] bytes = Encoding.Unicode.GetBytes(clearText);
            using (Aes aes1 = Aes.Create())
            {
                // Order of the GetBytes calls matters: the key takes the first 32 derived bytes
                // and the IV the following 16, exactly as in Decrypt, or decryption fails.
                using (Rfc2898DeriveBytes rfc2898DeriveBytes = new Rfc2898DeriveBytes("ENCRYPTION_KEY_PLACEHOLDER", Encoding.ASCII.GetBytes("SALT_PLACEHOLDER")))
                {
                    aes1.Key = rfc2898DeriveBytes.GetBytes(32);
                    aes1.IV = rfc2898DeriveBytes.GetBytes(16);
                    using (MemoryStream memoryStream = new MemoryStream())
                    {
                        using (CryptoStream cryptoStream = new CryptoStream((Stream)memoryStream, aes1.CreateEncryptor(), CryptoStreamMode.Write))
                        {
                            cryptoStream.Write(bytes, 0, bytes.Length);
                            // Closing the CryptoStream writes the final padded block; reading
                            // memoryStream before this would miss it. MemoryStream.ToArray still
                            // works after the stream has been closed along with it.
                            cryptoStream.Close();
                        }
                        // clearText is reused to hold the Base64 result, which is what the method
                        // returns.
                        clearText = Convert.ToBase64String(memoryStream.ToArray());
                    }
                }
            }
            return clearText;
        }

        /// <summary>
        /// Reverses Encrypt: the Base64 text becomes bytes, is AES-decrypted with the same derived
        /// key and IV, and is read as UTF-16. Text that is not valid Base64 makes FromBase64String
        /// throw, and data not produced by Encrypt usually fails with a CryptographicException when
        /// the stream is closed. Neither exception is caught here, so both reach the caller.
        /// </summary>
        public string Decrypt(string cipherText)
        {
            byte[] buffer = Convert.FromBase64String(cipherText);
            using (Aes aes1 = Aes.Create())
            {
                using (Rfc2898DeriveBytes rfc2898DeriveBytes = new Rfc2898DeriveBytes("ENCRYPTION_KEY_PLACEHOLDER", Encoding.ASCII.GetBytes("SALT_PLACEHOLDER")))
                {
                    aes1.Key = rfc2898DeriveBytes.GetBytes(32);
                    aes1.IV = rfc2898DeriveBytes.GetBytes(16);
                    using (MemoryStream memoryStream = new MemoryStream())
                    {
                        // Decryption also runs in write mode: ciphertext is written in and the
                        // plain bytes collect in memoryStream.
                        using (CryptoStream cryptoStream = new CryptoStream((Stream)memoryStream, aes1.CreateDecryptor(), CryptoStreamMode.Write))
                        {
                            cryptoStream.Write(buffer, 0, buffer.Length);
                            cryptoStream.Close();
                        }
                        cipherText = Encoding.Unicode.GetString(memoryStream.ToArray());
                    }
                }
            }
            return cipherText;
        }


        /// <summary>
        /// Fills Cntrl with the rows of StrSql and applies much the same styling as
        /// SetGridFormatting, with a fixed 11-point font and cell padding of 2, 4, 2, 4. Returns
        /// null on success and the exception message on failure, so callers test for a non-null
        /// result. adocn need not be open, because a data adapter opens a closed connection for
        /// Fill and closes it again.
        /// </summary>
        public string FillGridView(string StrSql, DataGridView Cntrl, short pSrNo = 0)
        {
            string str = (string)null;

            MySqlCommand cmd = new MySqlCommand(StrSql, this.adocn);
            MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(cmd);
            DataTable dataTable;

            try
            {
                mySqlDataAdapter = new MySqlDataAdapter(StrSql, this.adocn);
                dataTable = new DataTable();
                mySqlDataAdapter.Fill(dataTable);
                // Binding happens first so that the loop in SetGridRowHeight below also reaches
                // the rows the grid has made from this table.
                Cntrl.DataSource = (object)dataTable;

                DataGridViewAutoSizeRowsMode autoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells;
                Cntrl.AutoSizeRowsMode = autoSizeRowsMode;
                Cntrl.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True;
                Cntrl.CellBorderStyle = DataGridViewCellBorderStyle.None;
                Cntrl.BackgroundColor = Color.WhiteSmoke;
                Cntrl.DefaultCellStyle.SelectionBackColor = Color.Orange;
                Cntrl.DefaultCellStyle.SelectionForeColor = Color.White;
                Cntrl.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
                Cntrl.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
                Cntrl.AllowUserToResizeColumns = false;
                Cntrl.RowsDefaultCellStyle.BackColor = Color.White;
                Cntrl.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke;
                Cntrl.DefaultCellStyle.Font = new Font("Century Gothic", 11f);
                Cntrl.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
                Padding padding1 = new Padding(2, 4, 2, 4);
                Cntrl.RowTemplate.DefaultCellStyle.Padding = padding1;
                SetGridRowHeight(Cntrl);
                // These two assignments replace the Orange selection colours set a few lines up,
                // so selected rows show Gold.
                Cntrl.DefaultCellStyle.SelectionBackColor = Color.Gold;
                Cntrl.DefaultCellStyle.SelectionForeColor = Color.White;
                Cntrl.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None;
                Cntrl.ColumnHeadersDefaultCellStyle.ForeColor = Color.White;
                Cntrl.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169);
                Cntrl.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169);
                Cntrl.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246);
                Cntrl.BorderStyle = BorderStyle.None;
                Cntrl.RowHeadersVisible = false;
                Cntrl.EnableHeadersVisualStyles = false;
                mySqlDataAdapter.Dispose();
                cmd.Dispose();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                str = ex.Message;
                ProjectData.ClearProjectError();
            }
            return str;
        }

        /// <summary>
        /// Concatenates TString tLen times; for example, Repl("-", 3) gives "---". A tLen of 0 or
        /// less returns null, not "", since the loop never runs; strReplicate does the same job but
        /// starts from "".
        /// </summary>
        public string Repl(string TString, int tLen)
        {
            string repeated = null;
            checked
            {
                int Index = 1;
                while (Index <= tLen)
                {
                    repeated += TString;
                    ++Index;
                }
                return repeated;
            }
        }


        /// <summary>
        /// Left-aligns the number in Wid columns with trailing spaces, so 42 in width 5 gives "42
        /// ". A number with more characters than Wid keeps its leftmost Wid characters: 12345 in
        /// width 3 becomes 123.
        /// </summary>
        public object LeftJustify(int Inp, int Wid)
        {
            if (this.CheckNullSetValue(Inp, "N") == null)
                return Strings.Space(Wid);
            checked
            {
                // The cut goes through text and back to int, so a minus sign counts as a
                // character: -123 in width 2 keeps "-1" and becomes -1.
                if (Strings.Len(Conversions.ToString(Inp)) > Wid)
                    Inp = Conversions.ToInteger(Strings.Left(Conversions.ToString(Inp), Wid));
                // Spaces still needed to reach Wid, held in the shared NoOfSpaces field only for
                // the rest of this call.
                this.NoOfSpaces = Wid - Strings.Len(Conversions.ToString(Inp));
                if (this.NoOfSpaces < 0)
                    this.NoOfSpaces = 0;
                return Conversions.ToString(Inp) + Strings.Space(this.NoOfSpaces);
            }
        }

        /// <summary>
        /// Right-aligns the number with leading spaces, so 42 in width 5 gives "   42". A number
        /// wider than Wid keeps its rightmost Wid digits and is parsed back, so leading zeros turn
        /// into spaces: 10005 in width 3 keeps "005", which becomes 5 and is returned as "  5".
        /// </summary>
        public object RightJustify(int Inp, int Wid)
        {
            if (this.CheckNullSetValue(Inp, "N") == null)
                return Strings.Space(Wid);
            checked
            {
                if (Strings.Len(Conversions.ToString(Inp)) > Wid)
                    Inp = Conversions.ToInteger(Strings.Right(Conversions.ToString(Inp), Wid));
                this.NoOfSpaces = Wid - Strings.Len(Conversions.ToString(Inp));
                if (this.NoOfSpaces < 0)
                    this.NoOfSpaces = 0;
                return Strings.Space(this.NoOfSpaces) + Conversions.ToString(Inp);
            }
        }

        /// <summary>
        /// Centres the number in Wid columns, and an odd number of spare columns puts the extra
        /// space on the right: 42 in width 5 gets 1 space, "42", then 2 spaces. Unlike the two
        /// justify methods it never cuts, so a number wider than Wid comes back as its plain
        /// digits.
        /// </summary>
        public object CenterText(int Inp, int Wid)
        {
            if (this.CheckNullSetValue(Inp, "N") == null)
                return Strings.Space(Wid);
            checked
            {
                this.NoOfSpaces = Wid - Strings.Len(Conversions.ToString(Inp));
                string leftSpaces;
                string rightSpaces;
                if (this.NoOfSpaces > 0)
                {
                    int num = this.NoOfSpaces / 2;
                    leftSpaces = Strings.Space(num);
                    rightSpaces = Strings.Space(this.NoOfSpaces - num);
                }
                else
                {
                    leftSpaces = "";
                    rightSpaces = "";
                }
                return leftSpaces + Conversions.ToString(Inp) + rightSpaces;
            }
        }

        /// <summary>
        /// Runs one non-query statement inside its own transaction and commits it, returning "" on
        /// success or the exception message after rolling back. It opens adocn directly when
        /// closed, so the connection adocn already holds must carry its connection string, and it
        /// leaves adocn open afterwards. Open and BeginTransaction sit outside the try, so their
        /// failures propagate to the caller instead of becoming a message.
        /// </summary>
        public string SaveStrSqlFun(string pStr)
        {
            if (this.adocn.State == ConnectionState.Closed)
                this.adocn.Open();
            string str;
            MySqlTransaction mySqlTransaction = this.adocn.BeginTransaction();
            try
            {
                MySqlCommand mySqlCommand = new MySqlCommand(pStr, this.adocn);
                mySqlCommand.Connection = this.adocn;
                mySqlCommand.Transaction = mySqlTransaction;
                // ExecuteNonQuery comes before Commit, so a failing statement skips the commit and
                // lands in the catch, where Rollback undoes it.
                mySqlCommand.ExecuteNonQuery();
                mySqlTransaction.Commit();
                mySqlCommand.Dispose();
                str = "";
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                mySqlTransaction.Rollback();
                str = ex.Message;
                ProjectData.ClearProjectError();
            }
            return str;
        }

        /// <summary>
        /// Runs one statement on adocn with no explicit transaction and returns "" on success or
        /// the exception message. adocn is closed after a success and left as it was after a
        /// failure; GetNextId relies on this close and reopens the connection itself.
        /// </summary>
        public string SaveSqlWithoutCommit(string pStr)
        {
            if (this.adocn.State == ConnectionState.Closed)
                this.adocn.Open();
            string str = (string)null;
            try
            {
                MySqlCommand mySqlCommand = new MySqlCommand(pStr, this.adocn);
                mySqlCommand.Connection = this.adocn;
                mySqlCommand.ExecuteNonQuery();
                mySqlCommand.Dispose();
                this.adocn.Close();
                str = "";
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                str = ex.Message;
                ProjectData.ClearProjectError();
            }
            return str;
        }

        /// <summary>
        /// Builds the first day of pDate's month as day/month/year text. pDate is parsed by the
        /// current culture's date rules, and the month is written without a leading zero, so month
        /// 3 yields "01/3/" followed by the year. Text that cannot be read as a date makes
        /// Conversions.ToDate throw.
        /// </summary>
        public string MakeMonthFirstDate(string pDate)
        {
            string[] strArray = new string[5]
            {
                "01/",
                Conversions.ToString(DateAndTime.Month(Conversions.ToDate(pDate))),
                "/",
                Conversions.ToString(DateAndTime.Year(Conversions.ToDate(pDate))),
                ""
            };
            return string.Concat(strArray);
        }

        /// <summary>
        /// Returns the last day of pDate's month as text.
        /// </summary>
        public string MakeMonthLastDate(DateTime pDate)
        {
            string s = "";
            string[] strArray = new string[5]
            {
                "01/",
                Conversions.ToString(DateAndTime.Month(pDate)),
                "/",
                Conversions.ToString(DateAndTime.Year(pDate)),
                ""
            };
            s = string.Concat(strArray);
            // DaysInMonth accounts for leap years, so February gives 28 or 29; the time part is
            // midnight.
            DateTime time = new DateTime(pDate.Year, pDate.Month, DateTime.DaysInMonth(pDate.Year, pDate.Month));
            // Conversions.ToString of a DateTime at midnight gives only the date, in the current
            // culture's short date format, so the order of day and month follows the machine's
            // settings.
            s = Conversions.ToString(time);
            return s;
        }

        /// <summary>
        /// Same last-day calculation as MakeMonthLastDate, returned as a DateTime rather than text.
        /// </summary>
        private DateTime LastDayOfMonth(DateTime aDate)
        {
            return new DateTime(aDate.Year, aDate.Month, DateTime.DaysInMonth(aDate.Year, aDate.Month));
        }


        /// <summary>
        /// Normalises a value read from a control or database. A blank value becomes a placeholder
        /// chosen by pDatatype: "S" gives "-", "N" gives 0 and "D" gives "". Any other value comes
        /// back as its trimmed text, even when it is a number. Blank means C# null, DBNull, or text
        /// that is empty after trimming. A blank value with another type code, or an exception
        /// during conversion, yields null.
        /// </summary>
        public object CheckNullSetValue(object pDataTypeCnt, string pDatatype)
        {
            checked
            {
                ProjectData.ClearProjectError();
                object Sstr = (object)null;
                try
                {
                    // Strings.Trim turns null into "", and CompareString treats null as equal to
                    // "", so the middle test catches null, empty and all-space input alike.
                    if (Information.VarType(RuntimeHelpers.GetObjectValue(pDataTypeCnt)) == VariantType.Null || Operators.CompareString(Strings.Trim(Conversions.ToString(pDataTypeCnt)), (string)null, false) == 0 || Information.IsDBNull(RuntimeHelpers.GetObjectValue(pDataTypeCnt)))
                    {
                        if (Operators.CompareString(pDatatype, "S", false) == 0)
                            Sstr = (object)"-";
                        else if (Operators.CompareString(pDatatype, "N", false) == 0)
                            Sstr = (object)0;
                        else if (Operators.CompareString(pDatatype, "D", false) == 0)
                            Sstr = (object)"";
                    }
                    else
                        Sstr = (object)Strings.Trim(Conversions.ToString(pDataTypeCnt));
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
                return Sstr;
            }
        }

        /// <summary>
        /// Formats pExpressin with exactly 1, 2 or 3 decimals as chosen by pDecimalplaces, rounding
        /// the way Strings.Format does, so FNumber(3.14159, 2) gives "3.14". Any other count
        /// returns null. The result is a string typed as object.
        /// </summary>
        public object FNumber(object pExpressin, object pDecimalplaces)
        {
            object pExpressin1 = null;
            if (Operators.ConditionalCompareObjectEqual(pDecimalplaces, (object)1, false))
                pExpressin1 = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(pDecimalplaces, (object)1, false), (object)Strings.Format(RuntimeHelpers.GetObjectValue(pExpressin), "0.0"), (object)0));
            else if (Operators.ConditionalCompareObjectEqual(pDecimalplaces, (object)2, false))
                pExpressin1 = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(pDecimalplaces, (object)2, false), (object)Strings.Format(RuntimeHelpers.GetObjectValue(pExpressin), "0.00"), (object)0));
            else if (Operators.ConditionalCompareObjectEqual(pDecimalplaces, (object)3, false))
                pExpressin1 = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(pDecimalplaces, (object)3, false), (object)Strings.Format(RuntimeHelpers.GetObjectValue(pExpressin), "0.000"), (object)0));
            return RuntimeHelpers.GetObjectValue(pExpressin1);
        }

        // An amount as display text with two decimals and thousands separators, e.g. 1,234.50.
        public string FCurrency(object pAmount) =>
            this.CurConv(pAmount).ToString("#,##0.00", System.Globalization.CultureInfo.InvariantCulture);

        // The number that an amount's text stands for: separators and any words such as "Total Dr"
        // are dropped; blank counts as 0.
        public double CurConv(object pAmount)
        {
            // For example, "1,234.50 Dr" keeps "1234.50" and gives 1234.5. Every dot and minus
            // sign is kept wherever it stands, so "Rs. 50" becomes ".50", which reads as 0.5, and
            // "12-34" cannot be parsed and gives 0. DBNull and null count as blank.
            string digits = new string((Conversions.ToString(pAmount is DBNull ? null : pAmount) ?? "")
                .Where(c => char.IsDigit(c) || c == '.' || c == '-').ToArray());
            double value;
            // Parsing with the invariant culture makes "." the decimal point whatever the
            // machine's settings.
            return double.TryParse(digits, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out value) ? value : 0;
        }

        // The text fitted to pWidth characters, padded with spaces on the right (or, with pRightAlign,
        // on the left as RightJustify does). Longer text is cut to the width when pCut is set, keeping
        // its start (or, right-aligned, its end).
        public string MAKELONG(string pText, int pWidth, bool pCut = true, bool pRightAlign = false)
        {
            // For example, MAKELONG("abcdef", 4) gives "abcd", or "cdef" with pRightAlign, and
            // MAKELONG("ab", 4, true, true) gives "  ab". With pCut false, longer text passes
            // through Pad unchanged. Null becomes "", so it gives pWidth spaces.
            string text = pText ?? "";
            if (pCut && text.Length > pWidth)
                text = pRightAlign ? Strings.Right(text, pWidth) : Strings.Left(text, pWidth);
            return this.Pad(text, pWidth, pRightAlign ? "L" : "R", " ");
        }

        // An error message for an invalid mobile number (10 digits), or "" when it is valid.
        public string CheckValidMobile(string pMobileNo)
        {
            // Strings.Trim returns "" for null, so a null number is reported as not specified. The
            // tests run in order and only the first failing one is reported; char.IsDigit also
            // accepts digits from other Unicode scripts.
            string mobile = Strings.Trim(pMobileNo);
            if (mobile.Length == 0)
                return "Mobile No. Not Specified.";
            if (!mobile.All(char.IsDigit))
                return "Mobile No. must contain digits only.";
            if (mobile.Length != 10)
                return "Mobile No. must be 10 digits.";
            return "";
        }

        /// <summary>
        /// Binds obj to the rows of StrSql, showing pTextField and using pValueField as each item's
        /// value, with an empty item added at the top. Fill runs through an adapter, which opens
        /// and closes a closed adocn by itself. Errors are shown in a message box instead of being
        /// thrown.
        /// </summary>
        public void FillCombo(string StrSql, ComboBox obj, string pTextField, string pValueField)
        {
            checked
            {
                ProjectData.ClearProjectError();
                try
                {
                    MySqlDataAdapter mySqlDataAdapter = new MySqlDataAdapter(StrSql, this.adocn);
                    DataTable dataTable = new DataTable();
                    // Under Mono a ComboBox selects by SelectedValue only an exactly equal value, and
                    // the forms set it as text (CheckNullSetValue), so the values are kept as text.
                    dataTable.Columns.Add(pValueField, typeof(string));
                    mySqlDataAdapter.Fill(dataTable);
                    obj.DataSource = (object)dataTable;
                    DataRow row = dataTable.NewRow();
                    // The value column was added first, so it is column 0 and the blank item's
                    // value is stored as the text "0". Column 1, the first one the query brought
                    // in, gets "", so the item shows empty when that column is pTextField.
                    row[0] = (object)0;
                    row[1] = (object)"";
                    dataTable.Rows.InsertAt(row, 0);
                    obj.DataSource = (object)dataTable;
                    // DisplayMember and ValueMember name columns of the bound table, so both
                    // fields must be among its columns for the binding to work.
                    obj.DisplayMember = pTextField;
                    obj.ValueMember = pValueField;
                    mySqlDataAdapter.Dispose();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(Information.Err().Description, MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                }
            }
        }

        /// <summary>
        /// Reads one column of the Control table and returns the first row's value as trimmed text.
        /// It gives "-" when the value is blank, "" when the table has no rows and null on any
        /// error. pFieldName is placed in the SQL as written, after Select.
        /// </summary>
        public object ControlValue(string pFieldName)
        {
            checked
            {
                ProjectData.ClearProjectError();
                object Sstr = (object)null;
                try
                {
                    // Opens the connection adocn already holds, so GetDataTable below finds it
                    // open and does not rebuild it through openCon.
                    if (this.adocn.State == ConnectionState.Closed)
                        this.adocn.Open();
                    string StrSql = " Select " + pFieldName + " From Control";
                    DataTable dataTable = this.GetDataTable(StrSql);
                    if (dataTable.Rows.Count > 0)
                        Sstr = RuntimeHelpers.GetObjectValue(this.CheckNullSetValue(RuntimeHelpers.GetObjectValue(dataTable.Rows[0][0]), "S"));
                    else
                        Sstr = (object)"";
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
                return Sstr;
            }
        }

        /// <summary>
        /// Returns count(*) of pTableName as a long. adocn is opened if needed and left open; there
        /// is no try, so a bad table name or a connection failure throws to the caller.
        /// </summary>
        public long GetTableRecordCount(string pTableName)
        {
            if (this.adocn.State == ConnectionState.Closed)
                this.adocn.Open();
            MySqlCommand mySqlCommand = new MySqlCommand("select count(*) from " + pTableName, this.adocn);
            long num = Conversions.ToLong((object)mySqlCommand.ExecuteScalar());
            mySqlCommand.Dispose();
            return num;
        }

        /// <summary>
        /// Runs pQuery, which should return a single value, and converts it to long; a query with
        /// no rows gives a null scalar, which Conversions.ToLong turns into 0. On an error the
        /// message is shown in a message box and 0 is returned.
        /// </summary>
        public long GetTableRecordCountByQuery(string pQuery)
        {
            ProjectData.ClearProjectError();
            long num = 0;
            try
            {
                if (this.adocn.State == ConnectionState.Closed)
                {
                    this.adocn.Open();
                }

                MySqlCommand mySqlCommand = new MySqlCommand(pQuery, this.adocn);
                num = Conversions.ToLong((object)mySqlCommand.ExecuteScalar());
                mySqlCommand.Dispose();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox(Information.Err().Description, MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
            return num;
        }

        /// <summary>
        /// Looks up one value: pRetrieveName from pTableName in the first row where pWhereField
        /// equals pWhereValue. The where value is inserted as written, so a text value must arrive
        /// already in quotes, such as "'ABC'". Returns "-" for a blank value, "" when no row
        /// matches and null on any error.
        /// </summary>
        public string FindField(
          string pTableName,
          string pRetrieveName,
          string pWhereField,
          string pWhereValue)
        {
            ProjectData.ClearProjectError();
            string Sstr = (string)null;
            try
            {
                if (this.adocn.State == ConnectionState.Closed)
                {
                    this.adocn.Open();
                }

                // For example, FindField("Item", "Name", "ItemID", "5") runs " Select Name as
                // Fname From Item  Where ItemID=5".
                string StrSql = " Select " + pRetrieveName + " as Fname From " + pTableName + "  Where " + pWhereField + "=" + pWhereValue + "";
                DataTable dataTable = this.GetDataTable(StrSql);
                if (dataTable.Rows.Count > 0)
                {
                    Sstr = Conversions.ToString(this.CheckNullSetValue(dataTable.Rows[0][0], "S"));
                }
                else
                {
                    Sstr = "";
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            return Sstr;
        }

        /// <summary>
        /// Increments pFieldName in every row of Control, with a NULL field becoming 1, and commits
        /// through SaveStrSqlFun. It then reads the value back from the first row. It returns that
        /// value as trimmed text, the int 1 when the table has no rows, and null when the update
        /// fails or anything throws.
        /// </summary>
        public object ControlNextValue(string pFieldName)
        {
            checked
            {
                ProjectData.ClearProjectError();
                object Sstr = (object)null;
                try
                {
                    if (this.adocn.State == ConnectionState.Closed)
                        this.adocn.Open();
                    string StrSql = "Update Control Set " + pFieldName + "=IFNULL(" + pFieldName + ",0)+1";
                    // SaveStrSqlFun returns "" on success; any other text is an error message, and
                    // the method then returns null without reading.
                    if (Operators.CompareString(this.SaveStrSqlFun(StrSql), "", false) != 0)
                        return Sstr;
                    if (this.adocn.State == ConnectionState.Closed)
                        this.adocn.Open();
                    string str = " Select " + pFieldName + " From Control";
                    DataTable dataTable = this.GetDataTable(str);
                    if (dataTable.Rows.Count > 0)
                        Sstr = RuntimeHelpers.GetObjectValue(this.CheckNullSetValue(RuntimeHelpers.GetObjectValue(dataTable.Rows[0][0]), "S"));
                    else
                        Sstr = (object)1;
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
                return Sstr;
            }
        }

        /// <summary>
        /// Same counter pattern as ControlNextValue, on the IdControl table, but it returns a long
        /// and throws an Exception carrying the message when the update fails. The update runs
        /// through SaveSqlWithoutCommit, which closes adocn on success, so the connection is
        /// reopened before the read. A table with no rows gives 1, and adocn is closed again before
        /// returning.
        /// </summary>
        public long GetNextId(string pFieldName)
        {
            if (this.adocn.State == ConnectionState.Closed)
            {
                this.adocn.Open();
            }

            string StrSql = "Update IdControl Set " + pFieldName + "=ifnull(" + pFieldName + ", 0)+1";
            string error = this.SaveSqlWithoutCommit(StrSql);
            if (Operators.CompareString(error, "", false) != 0)
                throw new Exception(error);
            if (this.adocn.State == ConnectionState.Closed)
            {
                this.adocn.Open();
            }

            StrSql = " Select " + pFieldName + " From IdControl";
            MySqlCommand mySqlCommand = new MySqlCommand(StrSql, this.adocn);
            MySqlDataReader mySqlDataReader = mySqlCommand.ExecuteReader();
            long num;
            if (mySqlDataReader.HasRows)
            {
                mySqlDataReader.Read();
                num = Conversions.ToLong(mySqlDataReader[0]);
            }
            else
            {
                num = 1L;
            }
            this.adocn.Close();
            mySqlDataReader.Close();
            mySqlCommand.Dispose();
            return num;
        }

        /// <summary>
        /// Day, month and two-digit year run together with zero padding, so day 5 of month 3 gives
        /// "0503" followed by the year's last two digits.
        /// </summary>
        public string GetDateNumbesOnly(DateTime pDate) =>
            Strings.Format((object)pDate, "dd") + Strings.Format((object)pDate, "MM") + Strings.Format((object)pDate, "yy");

        /// <summary>
        /// Returns one more than the largest pFieldName in pTableName. pWhereStr is appended as
        /// written, so it must bring its own leading space and "Where". A NULL max becomes 1 and
        /// any error gives 0. adocn is opened if needed and left open.
        /// </summary>
        public long GetNextIdbyTable(string pFieldName, string pTableName, string pWhereStr = "")
        {
            ProjectData.ClearProjectError();
            long num = 0;
            try
            {
                if (this.adocn.State == ConnectionState.Closed)
                {
                    this.adocn.Open();
                }

                if (this.adocn.State == ConnectionState.Closed)
                {
                    this.adocn.Open();
                }

                // For example, GetNextIdbyTable("ID", "Item", " Where Type=1") runs " Select
                // max(ID)+1 From Item Where Type=1"; a where string of 2 characters or fewer after
                // trimming is dropped.
                string str = " Select max(" + pFieldName + ")+1 From " + pTableName + "";
                if (Strings.Len(Strings.Trim(pWhereStr)) > 2)
                    str += pWhereStr;
                MySqlCommand mySqlCommand = new MySqlCommand(str, this.adocn);
                MySqlDataReader mySqlDataReader = mySqlCommand.ExecuteReader();
                if (mySqlDataReader.HasRows)
                {
                    mySqlDataReader.Read();
                    // max(...)+1 is NULL when no row qualifies, because NULL plus 1 stays NULL;
                    // IIf then substitutes 1, so numbering starts at 1.
                    num = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(mySqlDataReader[0]), 1, mySqlDataReader[0]));
                }
                else
                    num = 0L;
                mySqlDataReader.Close();
                mySqlCommand.Dispose();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            return num;
        }

        /// <summary>
        /// Runs pQuerystr and returns the first column of its first row as trimmed text, or "" when
        /// no rows come back. There is no try, so errors propagate; adocn is opened if needed and
        /// left open.
        /// </summary>
        public string FindFieldbyQuery(string pQuerystr)
        {
            if (this.adocn.State == ConnectionState.Closed)
                this.adocn.Open();

            MySqlCommand mySqlCommand = new MySqlCommand(pQuerystr, this.adocn);
            MySqlDataReader mySqlDataReader = mySqlCommand.ExecuteReader();
            string fieldValue;
            if (mySqlDataReader.HasRows)
            {
                mySqlDataReader.Read();
                fieldValue = Strings.Trim(Conversions.ToString(mySqlDataReader[0]));
            }
            else
                fieldValue = "";
            mySqlDataReader.Close();
            mySqlCommand.Dispose();
            return fieldValue;
        }

        /// <summary>
        /// Draws 4 random bytes from the cryptographic generator and reads them as an unsigned int.
        /// The remainder by 999999 lies between 0 and 999998, and adding 1 maps it into 1 to
        /// 999999. That range fits in an int, so the cast cannot overflow.
        /// </summary>
        public int GetRandomNumber()
        {
            using (RNGCryptoServiceProvider rng = new RNGCryptoServiceProvider())
            {
                byte[] buffer = new byte[4];
                rng.GetBytes(buffer);
                uint value = BitConverter.ToUInt32(buffer, 0);
                int num = (int)(value % 999999u) + 1;
                return num;
            }
        }

        /// <summary>
        /// Returns the largest pFieldName in pTableName, filtered by pWhereString under the same
        /// rule as GetNextIdbyTable. When no row qualifies, the NULL max becomes 1, not 0, so an
        /// empty table and a largest value of 1 both return 1. Errors give 0, and adocn is closed
        /// after a successful read.
        /// </summary>
        public long GetLastNo(string pTableName, string pFieldName, string pWhereString)
        {
            checked
            {
                ProjectData.ClearProjectError();
                long num = 0;
                try
                {
                    if (this.adocn.State == ConnectionState.Closed)
                        this.adocn.Open();
                    if (this.adocn.State == ConnectionState.Closed)
                        this.adocn.Open();
                    string str = " Select max(" + pFieldName + ")  From " + pTableName + "";
                    if (Strings.Len(Strings.Trim(pWhereString)) > 2)
                        str += pWhereString;
                    MySqlCommand mySqlCommand = new MySqlCommand(str, this.adocn);
                    MySqlDataReader mySqlDataReader = mySqlCommand.ExecuteReader();
                    if (mySqlDataReader.HasRows)
                    {
                        mySqlDataReader.Read();
                        num = Conversions.ToLong(Interaction.IIf(Information.IsDBNull(mySqlDataReader[0]), 1, mySqlDataReader[0]));
                    }
                    else
                        num = 0L;
                    mySqlDataReader.Close();
                    this.adocn.Close();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
                return num;
            }
        }

        /// <summary>
        /// Counter pattern on BankDefaultValues: increments pFieldName in every row with NULL taken
        /// as 0, commits through SaveStrSqlFun and reads the value back. A failed update throws an
        /// Exception with the message. A blank value reads as 0 through CheckNullSetValue, no rows
        /// give 0, and adocn is closed before returning.
        /// </summary>
        public long GetNextNo(string pFieldName)
        {
            checked
            {
                if (this.adocn.State == ConnectionState.Closed)
                {
                    this.adocn.Open();
                }

                string StrSql = "Update BankDefaultValues Set  " + pFieldName + " =IFNULL(" + pFieldName + ",0)+1";
                string error = this.SaveStrSqlFun(StrSql);
                if (Operators.CompareString(error, "", false) != 0)
                    throw new Exception(error);
                if (this.adocn.State == ConnectionState.Closed)
                {
                    this.adocn.Open();
                }

                StrSql = " Select " + pFieldName + " From BankDefaultValues";
                MySqlCommand mySqlCommand = new MySqlCommand(StrSql, this.adocn);
                MySqlDataReader mySqlDataReader = mySqlCommand.ExecuteReader();
                long num;
                if (mySqlDataReader.HasRows)
                {
                    mySqlDataReader.Read();
                    // CheckNullSetValue returns either 0 or the value's trimmed text, and
                    // Conversions.ToLong accepts both.
                    num = Conversions.ToLong(this.CheckNullSetValue(RuntimeHelpers.GetObjectValue(mySqlDataReader[0]), "N"));
                }
                else
                {
                    num = 0L;
                }
                this.adocn.Close();
                mySqlDataReader.Close();
                return num;
            }
        }

        /// <summary>
        /// Wraps pDate, formatted yyyy/MM/dd, in single quotes for placing into SQL text; a value
        /// whose Strings.Len is 0, such as null or "", gives the quoted word 'Null' instead.
        /// </summary>
        public string FDate(object pDate)
        {
            return Strings.Len(RuntimeHelpers.GetObjectValue(pDate)) > 0 ? "'" + Strings.Format(RuntimeHelpers.GetObjectValue(pDate), "yyyy/MM/dd") + "'" : "'Null'";
        }

        /// <summary>
        /// Maps Enter (key code 13) on a single-line TextBox, DataGridView, Button, ComboBox,
        /// DateTimePicker or CheckBox to "{Tab}", the SendKeys code for the Tab key, so passing the
        /// result to SendKeys moves focus on. Any other key or control gives "". Multi-line text
        /// boxes are left out, so Enter still starts a new line there.
        /// </summary>
        public string KeyPressed(object pActiveControl, int pKeyPressed)
        {
            string tmpKey = "";

            if (pActiveControl is TextBox && pKeyPressed == 13)
            {
                // The Multiline property is read by late binding, which matches member names
                // case-insensitively, so "MultiLine" finds it.
                if (Operators.ConditionalCompareObjectEqual(NewLateBinding.LateGet(pActiveControl, null, "MultiLine", new object[0], null, null, null), false, false))
                    tmpKey = "{Tab}";
            }
            else if (pActiveControl is DataGridView && pKeyPressed == 13)
                tmpKey = "{Tab}";
            else if (pActiveControl is Button && pKeyPressed == 13)
            {
                tmpKey = "{Tab}";
            }
            else if (pActiveControl is ComboBox && pKeyPressed == 13)
                tmpKey = "{Tab}";
            else if (pActiveControl is DateTimePicker && pKeyPressed == 13)
                tmpKey = "{Tab}";
            else if (pActiveControl is CheckBox && pKeyPressed == 13)
            {
                tmpKey = "{Tab}";
            }
            return tmpKey;
        }

        /// <summary>
        /// Reformats a date typed as text for use in SQL. Blank or all-space input returns "".
        /// Otherwise the untrimmed text must match the pattern exactly under the current culture,
        /// or ParseExact throws a FormatException that is not caught here.
        /// </summary>
        public string FdateSQLServer(string pDate)
        {
            string str = "";
            if (Operators.CompareString(Strings.Trim(pDate), "", false) != 0)
                str = DateTime.ParseExact(pDate, "dd-mm-yyyy", (IFormatProvider)null).ToString("yyyy/mm/dd");
            return str;
        }

        /// <summary>
        /// Same body as FdateSQLServer: blank input gives "", and other text is parsed and
        /// rewritten with the same two patterns.
        /// </summary>
        public string FdateMySQL(string pDate)
        {
            string str = "";
            if (Operators.CompareString(Strings.Trim(pDate), "", false) != 0)
                str = DateTime.ParseExact(pDate, "dd-mm-yyyy", (IFormatProvider)null).ToString("yyyy/mm/dd");
            return str;
        }

        /// <summary>
        /// Completes a combo box as the user types. On key-up, FindString looks for the first item
        /// that starts with the current text, ignoring case. The rest of that item is appended and
        /// selected, so the next keystroke replaces it. Backspace, Delete and the arrow keys are
        /// ignored, so erasing or moving the caret does not trigger completion again.
        /// </summary>
        public void AutoCompleteCombo_KeyUp(ComboBox cbo, KeyEventArgs e)
        {
            checked
            {
                if (e.KeyCode == Keys.Back || e.KeyCode == Keys.Left || (e.KeyCode == Keys.Right || e.KeyCode == Keys.Up || (e.KeyCode == Keys.Delete || e.KeyCode == Keys.Down)))
                    return;
                string typed = cbo.Text;
                int index = cbo.FindString(typed);
                if (index < 0)
                    return;
                string itemText = cbo.GetItemText(cbo.Items[index]);
                // For example, with "Apple" listed before "Apricot" and "ap" typed, the completion
                // is "ple" and the box shows "apple" with "ple" selected; the typed letters keep
                // their own case.
                string completion = itemText.Substring(typed.Length);
                cbo.Text = typed + completion;
                cbo.SelectionStart = typed.Length;
                cbo.SelectionLength = completion.Length;
            }
        }

        /// <summary>
        /// On leaving, selects the item whose text matches exactly, ignoring case; with no match
        /// FindStringExact returns -1, and setting SelectedIndex to -1 clears the selection.
        /// </summary>
        public void AutoCompleteCombo_Leave(ComboBox cbo)
        {
            checked
            {
                int index = cbo.FindStringExact(cbo.Text);
                cbo.SelectedIndex = index;
            }
        }

        /// <summary>
        /// Spells an amount in words: " Rupees " (or " Rupee " for exactly 1), then the whole part
        /// through NumToWord, then " and Paise" with the fraction in words when it is above zero,
        /// then " Only". The fraction is cut, not rounded: a single digit gets a trailing 0, so .5
        /// means 50 paise, and only the first two digits of a longer fraction count. For example,
        /// 1234.5 gives " Rupees One Thousand Two Hundred Thirty Four and Paise Fifty  Only".
        /// </summary>
        public string AmtInWord(decimal Num)
        {
            checked
            {
                string words;
                string rupees = Conversions.ToString(Num);
                if (Strings.InStr(1, rupees, ".", CompareMethod.Binary) != 0)
                {
                    string paise = Strings.Mid(rupees, Strings.InStr(1, rupees, ".", CompareMethod.Binary) + 1);
                    if (Strings.Len(paise) == 1)
                        paise += "0";
                    if (Strings.Len(paise) > 2)
                        paise = Strings.Mid(paise, 1, 2);
                    rupees = Strings.Mid(rupees, 1, Strings.InStr(1, rupees, ".", CompareMethod.Binary) - 1);
                    // A paise text of "00" converts to 0, so the " and Paise" part is left out.
                    words = Conversions.ToString(Interaction.IIf(Conversions.ToDouble(rupees) == 1.0, (object)" Rupee ", (object)" Rupees ")) + NumToWord(new decimal(Conversions.ToDouble(rupees))) + Conversions.ToString(Interaction.IIf(Conversions.ToDouble(paise) > 0.0, (object)(" and Paise" + this.cWord3(new decimal(Conversions.ToDouble(paise)))), (object)""));
                }
                else
                    words = Conversions.ToString(Interaction.IIf(Conversions.ToDouble(rupees) == 1.0, (object)" Rupee ", (object)" Rupees ")) + NumToWord(new decimal(Conversions.ToDouble(rupees)));
                return words + " Only";
            }
        }

        /// <summary>
        /// Splits the whole number's digits into the last three, spelled by cWord3, and everything
        /// before them, spelled with place names by cWordG3; three digits or fewer go straight to
        /// cWord3. For example, 123456 gives cWordG3(123) + " " + cWord3(456).
        /// </summary>
        public string NumToWord(decimal Num)
        {
            string digits = Conversions.ToString(Num);
            checked
            {
                string words;
                if (Strings.Len(digits) > 3)
                {
                    words = this.cWordG3(new decimal(Conversions.ToDouble(Strings.Mid(digits, 1, Strings.Len(digits) - 3)))) + " " + this.cWord3(new decimal(Conversions.ToDouble(Strings.Mid(digits, Strings.Len(digits) - 2))));
                }
                else
                    words = this.cWord3(new decimal(Conversions.ToDouble(digits)));
                return words;
            }
        }

        /// <summary>
        /// Spells the digits above the last three in Indian grouping. A leading digit on an
        /// odd-length group comes first, then pairs of digits, each followed by a place word from
        /// retWord. The place value is 1 followed by one zero for each remaining digit plus three
        /// more. For example, 123 gives "1" with place 100000, One Lakh, then "23" with place 1000,
        /// Twenty Three Thousand.
        /// </summary>
        public string cWordG3(decimal Num)
        {
            string words = "";
            string part = "";
            checked
            {
                string digits = Conversions.ToString(Num);
                if (Strings.Len(digits) % 2 != 0)
                {
                    part = Conversions.ToString(Conversions.ToDouble(Strings.Mid(digits, 1, 1)));
                    if (Operators.CompareString(part, "0", false) != 0)
                    {
                        words = this.retWord(Conversions.ToDecimal(part));
                        // strReplicate adds Len - 1 zeros for the digits after this one, and "000"
                        // stands for the three digits NumToWord gave to cWord3: with 3 digits this
                        // is 1, "00" and "000", that is 100000.
                        part = Conversions.ToString(Conversions.ToDouble("1" + this.strReplicate("0", Strings.Len(digits) - 1) + "000"));
                        words = words + " " + this.retWord(Conversions.ToDecimal(part));
                    }
                    digits = Strings.Mid(digits, 2);
                }
                while (Strings.Len(digits) != 0)
                {
                    part = Conversions.ToString(Conversions.ToDouble(Strings.Mid(digits, 1, 2)));
                    if (Operators.CompareString(part, "0", false) != 0)
                    {
                        words = words + " " + this.cWord3(Conversions.ToDecimal(part));
                        // For a pair, the zeros count the digits after the pair: in 1234567
                        // cWordG3 gets 1234, so "12" takes 1, "00", "000" = 100000, Lakh, and "34"
                        // takes 1000, Thousand.
                        part = Conversions.ToString(Conversions.ToDouble("1" + this.strReplicate("0", Strings.Len(digits) - 2) + "000"));
                        words = words + " " + this.retWord(Conversions.ToDecimal(part));
                    }
                    digits = Strings.Mid(digits, 3);
                }
                // retWord's table has no places above Crore, so a leading digit of a number with
                // ten or more digits gets an empty place word.
                return words;
            }
        }

        /// <summary>
        /// Returns str repeated intD times, or "" when intD is 0 or less; for example,
        /// strReplicate("0", 2) is "00".
        /// </summary>
        public string strReplicate(string str, int intD)
        {
            string str1 = "";
            checked
            {
                int num = intD;
                int index = 1;
                while (index <= num)
                {
                    str1 += str;
                    ++index;
                }
                return str1;
            }
        }

        /// <summary>
        /// Spells 0 to 999 by absolute value. A three-digit number gets the digit's word and "
        /// Hundred" first. The remaining two digits are looked up whole when 20 or less, and
        /// otherwise as a tens word plus a units word. So 234 gives "Two Hundred Thirty Four" and 5
        /// gives " Five". Input of four or more digits matches neither branch and returns "".
        /// </summary>
        public string cWord3(decimal Num)
        {
            string words = "";
            string hundreds = "";
            if (Num < 0M)
                Num = decimal.Multiply(Num, Decimal.MinusOne);
            string digits = Conversions.ToString(Num);
            checked
            {
                if (Strings.Len(digits) == 3)
                {
                    hundreds = Conversions.ToString(Conversions.ToDouble(Strings.Mid(digits, 1, 1)));
                    words = this.retWord(Conversions.ToDecimal(hundreds)) + " Hundred";
                    digits = Strings.Mid(digits, 2, Strings.Len(digits));
                }

                if (Strings.Len(digits) <= 2)
                {
                    // 0 to 20 are whole entries in retWord's table and 21 to 99 are not, so those
                    // are built from the tens word (first digit plus "0") and the units word; a
                    // round ten such as 40 adds an empty units word.
                    if (Conversions.ToDouble(digits) >= 0.0 & Conversions.ToDouble(digits) <= 20.0)
                        words = words + " " + this.retWord(new decimal(Conversions.ToDouble(digits)));
                    else
                        words = words + " " + this.retWord(new decimal(Conversions.ToDouble(Strings.Mid(digits, 1, 1) + "0"))) + " " + this.retWord(new decimal(Conversions.ToDouble(Strings.Mid(digits, 2, 1))));
                }
                return words;
            }
        }


        /// <summary>
        /// Looks Num up in a fixed table of words for 1 to 20, the tens, Hundred and the Indian
        /// place values Thousand, Lakh and Crore; 0 maps to "", and any number not listed also
        /// returns "".
        /// </summary>
        public string retWord(decimal Num)
        {
            object[,] objArray = new object[32, 2]
            {
        {
          0,
          ""
        },
        {
          1,
          "One"
        },
        {
          2,
          "Two"
        },
        {
          3,
          "Three"
        },
        {
          4,
          "Four"
        },
        {
          5,
          "Five"
        },
        {
          6,
          "Six"
        },
        {
          7,
          "Seven"
        },
        {
          8,
          "Eight"
        },
        {
          9,
          "Nine"
        },
        {
          10,
          "Ten"
        },
        {
          11,
          "Eleven"
        },
        {
          12,
          "Twelve"
        },
        {
          13,
          "Thirteen"
        },
        {
          14,
          "Fourteen"
        },
        {
          15,
          "Fifteen"
        },
        {
          16,
          "Sixteen"
        },
        {
          17,
          "Seventeen"
        },
        {
          18,
          "Eighteen"
        },
        {
          19,
          "Nineteen"
        },
        {
          20,
          "Twenty"
        },
        {
          30,
          "Thirty"
        },
        {
          40,
          "Forty"
        },
        {
          50,
          "Fifty"
        },
        {
          60,
          "Sixty"
        },
        {
          70,
          "Seventy"
        },
        {
          80,
          "Eighty"
        },
        {
          90,
          "Ninety"
        },
        {
          100,
          "Hundred"
        },
        {
          1000,
          "Thousand"
        },
        {
          100000,
          "Lakh"
        },
        {
          10000000,
          "Crore"
        }
            };
            string Sstr = "";
            // UBound of the first dimension is the last row index, 31 for the 32 rows, so the loop
            // can visit every row.
            int upper = Information.UBound(objArray, 1);
            checked
            {
                for (int i = 0; i <= upper; ++i)
                {
                    // ConditionalCompareObjectEqual compares the decimal with the boxed int by
                    // value, so 30M matches the row for 30.
                    if (Operators.ConditionalCompareObjectEqual(Num, objArray[i, 0], false))
                    {
                        Sstr = Conversions.ToString(objArray[i, 1]);
                        break;
                    }
                }
                return Sstr;
            }
        }



        /// <summary>
        /// Finds the VtypeID in VoucherTypeMaster whose VtypeChar equals the trimmed pVoucherType
        /// and, when pVCategoryRequired is set, whose VCategory equals the trimmed
        /// pVoucherCategory. Returns 0 when nothing matches. There is no try, so errors reach the
        /// caller, and adocn stays open.
        /// </summary>
        public int FindVoucherTypeID(string pVoucherType, string pVoucherCategory, bool pVCategoryRequired)
        {
            if (this.adocn.State == ConnectionState.Closed)
                this.adocn.Open();

            string cmdText = "Select VtypeID from VoucherTypeMaster Where  VtypeChar=@VtypeChar ";
            if (pVCategoryRequired)
                cmdText = cmdText + " And VCategory=@VCategory";
            MySqlCommand mySqlCommand = new MySqlCommand(cmdText, this.adocn);
            // Values travel as command parameters, so quotes inside them need no escaping;
            // AddWithValue types each parameter from its .NET value, here a string.
            mySqlCommand.Parameters.AddWithValue("@VtypeChar", Strings.Trim(pVoucherType));
            if (pVCategoryRequired)
                mySqlCommand.Parameters.AddWithValue("@VCategory", Strings.Trim(pVoucherCategory));
            MySqlDataReader mySqlDataReader = mySqlCommand.ExecuteReader();
            int num;
            if (mySqlDataReader.HasRows)
            {
                mySqlDataReader.Read();
                num = Conversions.ToInteger(Strings.Trim(Conversions.ToString(mySqlDataReader[0])));
            }
            else
                num = 0;
            mySqlDataReader.Close();
            mySqlCommand.Dispose();
            return num;
        }

        /// <summary>
        /// Sends pStrMsg to pMobileNo by passing both to makehttpurl.
        /// </summary>
        public void SendSMS(string pMobileNo, string pStrMsg) =>
            this.makehttpurl(pMobileNo, pStrMsg, "smsuser", "SMS_API_KEY_PLACEHOLDER", "");

        /// <summary>
        /// Builds the send URL from a fixed base and hands it to MakeRequest. The mobile number and
        /// message go through Uri.EscapeDataString, so spaces, ampersands and other reserved
        /// characters cannot break the query string. Any exception is caught here and not rethrown.
        /// </summary>
        public void makehttpurl(
          string mobile,
          string msg,
          string user,
          string key,
          string URL)
        {
            URL = "http://textart.in/api/";
            try
            {
                string[] strArray = new string[6]
                {
          URL,
          "sendhttp.php?authkey=AUTH_KEY_PLACEHOLDER&mobiles=",
          Uri.EscapeDataString(mobile),
          "&message=",
          Uri.EscapeDataString(msg),
          "&sender=TXTSND&route=4&country=0"
                };
                URL = string.Concat(strArray);
                // & is the non-short-circuit And, so both comparisons run and the request is
                // skipped only when both are empty; a message with an empty number, or a number
                // with an empty message, is still sent.
                if (Operators.CompareString(mobile, "", false) == 0 & Operators.CompareString(msg, "", false) == 0)
                    return;
                this.MakeRequest(URL);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Console.WriteLine("StartSending0", (object)ex.Message);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Issues a GET to url and waits for the response. GetResponse throws a WebException for a
        /// failed connection or an HTTP error status; it is caught and written to the console, and
        /// nothing is returned or thrown either way. A ContentLength of 0, or of -1 when the server
        /// sent no length, ends the call without reading the body.
        /// </summary>
        public void MakeRequest(string url)
        {
            HttpWebRequest httpWebRequest = (HttpWebRequest)WebRequest.Create(url);
            try
            {
                using (WebResponse webResponse = httpWebRequest.GetResponse())
                {
                    if (webResponse.ContentLength <= 0L)
                        return;
                    StreamReader streamReader = new StreamReader(webResponse.GetResponseStream());
                    string str = "";
                    while (!streamReader.EndOfStream)
                        str += streamReader.ReadLine();
                    streamReader.Close();
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Console.WriteLine(ex.Message);
                ProjectData.ClearProjectError();
            }
        }
    }
}
