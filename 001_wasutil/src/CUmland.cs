/*
 * Keeps string key/value pairs in a DataSet that is saved as XML under the common application data
 * folder, in a folder per application and, if set, per sub-application. On disk the data lives
 * mainly as a TripleDES-encrypted copy with the extra suffix ".wcf". pruefen decrypts that copy
 * back to the plain XML file, loads it into _dsDaten and encrypts it again, which removes the
 * plain file. schreib_wert loads the file or creates the folders, updates or adds a row, writes
 * the XML and encrypts it. Changing Anwendung, SubAnwendung or SubAnwendungVorhanden clears
 * _gelesen, so the next call reloads from the new path.
 */
using System;
using System.Data;
using System.IO;
using System.Security.Cryptography;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace was.util
{
    public class CUmland
    {

        /// <summary>
        /// Both strings are Base64-decoded on every encrypt or decrypt. The decoded key must be 16
        /// or 24 bytes and the IV 8 bytes, or the TripleDES setters throw and the method returns
        /// without touching the files.
        /// </summary>
        private const string crypt_key = "REPLACEWITHBASE64TRIPLEDESKEY000";
        private const string crypt_iv = "REPLACEIVAA=";
        /// <summary>
        /// Only datei_entschluesseln checks this flag; datei_verschluesseln encrypts whenever it is
        /// called.
        /// </summary>
        private const bool verschluesseln = true;
        private string _Anwendung;
        public string Anwendung
        {
            get
            {
                return _Anwendung;
            }
            set
            {
                // Binary, case-sensitive comparison. A different value clears _gelesen so the next
                // read or write loads the file from the new folder instead of keeping the old
                // DataSet.
                if (Operators.CompareString(_Anwendung, value, false) != 0)
                    _gelesen = false;

                _Anwendung = value;
            }
        }
        private bool _SubAnwendungVorhanden;
        public bool SubAnwendungVorhanden
        {
            get
            {
                return _SubAnwendungVorhanden;
            }
            set
            {
                // Same reset rule as Anwendung, because the flag decides whether SubAnwendung
                // becomes part of the path.
                if (_SubAnwendungVorhanden != value)
                    _gelesen = false;

                _SubAnwendungVorhanden = value;
            }
        }
        private string _SubAnwendung;
        public string SubAnwendung
        {
            get
            {
                return _SubAnwendung;
            }
            set
            {
                // Same reset rule as Anwendung.
                if (Operators.CompareString(_SubAnwendung, value, false) != 0)
                    _gelesen = false;

                _SubAnwendung = value;
            }
        }
        private string _Pfad;
        /// <summary>
        /// Always the common application data folder with a trailing backslash. For example,
        /// Anwendung "App" with sub-application "Mod" gives &lt;folder&gt;\App\Mod\Umland.was, and
        /// the encrypted copy is Umland.was.wcf beside it.
        /// </summary>
        public string Pfad
        {
            get
            {
                return _Pfad;
            }
        }
        /// <summary>
        /// True once _dsDaten holds the file for the current path. erstellen and pruefen then
        /// return true at once without touching the disk.
        /// </summary>
        private bool _gelesen;
        private DataSet _dsDaten;
        private string _umlandDatei;
        /// <summary>
        /// Scratch fields reused by ds_erstell and schreib_wert; they hold only the last table,
        /// column and row built.
        /// </summary>
        private DataTable _dt_table;
        private DataColumn _ds_spalte;
        private DataRow _dz_zeile;

        public CUmland()
        {
            _Anwendung = "";
            _SubAnwendungVorhanden = false;
            _SubAnwendung = "";
            _Pfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\\";
            _umlandDatei = "Umland.was";
            _dsDaten = new DataSet();
        }

        public CUmland(string anwendung, bool subanwvorh = false, string subanwendung = "")
        {
            _Anwendung = anwendung;
            _SubAnwendungVorhanden = subanwvorh;
            _SubAnwendung = subanwendung;
            _Pfad = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\\";
            _umlandDatei = "Umland.was";
            _dsDaten = new DataSet();
        }

        /// <summary>
        /// Creates only the folders, never the file. CreateDirectory does not fail on an existing
        /// folder, so this returns false only when creation throws.
        /// </summary>
        public bool erstellen()
        {
            if (_gelesen)
                return true;
            try
            {
                Directory.CreateDirectory(Pfad + Anwendung);
                if (_SubAnwendungVorhanden)
                    Directory.CreateDirectory(Pfad + Anwendung + "\\" + SubAnwendung);
            }
            catch (Exception ex)
            {
                return false;
            }

            return true;
        }

        /// <summary>
        /// Returns false when the plain XML file cannot be read after the decrypt step, for example
        /// when neither file exists. If only a plain file exists, it is read and then encrypted.
        /// </summary>
        public bool pruefen()
        {
            if (_gelesen)
                return true;

            string dateiname = "";
            try
            {
                dateiname = Pfad + Anwendung + "\\";
                if (_SubAnwendungVorhanden)
                    dateiname = dateiname + SubAnwendung + "\\";
                dateiname = dateiname + _umlandDatei;

                datei_entschluesseln(dateiname);

                // A fresh DataSet keeps ReadXml from merging rows loaded earlier from another
                // path.
                _dsDaten = new DataSet();
                _dsDaten.ReadXml(dateiname);
                try
                {
                    // The data is already in memory, so a failed re-encryption is ignored and the
                    // load still counts as done.
                    datei_verschluesseln(dateiname);
                }
                catch (Exception ex)
                {
                }
                _gelesen = true;
                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        /// <summary>
        /// If loading fails, the folders are created and _gelesen stays false. The next call then
        /// reloads the file this call writes.
        /// </summary>
        public void schreib_wert(string spalte, string inhalt)
        {
            if (_gelesen == false)
            {
                if (pruefen() == false)
                {
                    erstellen();
                }
            }

            try
            {
                // Rebuilds the table when the loaded XML has no table or no columns; the catch
                // covers any other failure of these checks. Rebuilding drops any rows _dsDaten
                // held.
                if (_dsDaten.Tables.Count == 0)
                    ds_erstell(ref _dsDaten);
                if (_dsDaten.Tables[0].Columns.Count == 0)
                    ds_erstell(ref _dsDaten);
            }
            catch (Exception ex)
            {
                ds_erstell(ref _dsDaten);
            }

            string dateiname = Pfad + Anwendung + "\\";
            if (_SubAnwendungVorhanden)
                dateiname = dateiname + SubAnwendung + "\\";
            dateiname = dateiname + _umlandDatei;

            // Stored keys are trimmed and both sides lowercased, but the searched key is not
            // trimmed. A stored "Farbe " matches "farbe", while a search for "Farbe " adds a new
            // row.
            for (int x = 0; x < _dsDaten.Tables[0].Rows.Count; x++)
            {
                if (Strings.StrConv(Strings.Trim(Conversions.ToString(_dsDaten.Tables[0].Rows[x][0])), VbStrConv.Lowercase) == Strings.StrConv(spalte, VbStrConv.Lowercase))
                {
                    // Values get a trailing space that les_wert trims away, so leading and
                    // trailing spaces of a value do not survive a round trip.
                    _dsDaten.Tables[0].Rows[x][1] = inhalt + " ";
                    // The whole DataSet overwrites the plain file, and the encrypt step then
                    // replaces the .wcf and deletes the plain file.
                    _dsDaten.WriteXml(dateiname);
                    datei_verschluesseln(dateiname);
                    return;
                }
            }

            // Only the loop above guards against duplicate keys; les_wert returns the first match.
            _dz_zeile = _dsDaten.Tables[0].NewRow();
            _dz_zeile[0] = spalte + " ";
            _dz_zeile[1] = inhalt + " ";
            _dsDaten.Tables[0].Rows.Add(_dz_zeile);

            _dsDaten.WriteXml(dateiname);
            datei_verschluesseln(dateiname);
        }

        /// <summary>
        /// Returns "" both when loading fails and when the key is missing, so callers cannot tell
        /// the two apart.
        /// </summary>
        public string les_wert(string spalte)
        {
            string uml_Wert = "";

            if (_gelesen == false)
            {
                if (pruefen() == false)
                {
                    uml_Wert = "";
                    return uml_Wert;
                }
            }

            for (int x = 0; x < _dsDaten.Tables[0].Rows.Count; x++)
            {
                if (Strings.StrConv(Strings.Trim(Conversions.ToString(_dsDaten.Tables[0].Rows[x][0])), VbStrConv.Lowercase) == Strings.StrConv(spalte, VbStrConv.Lowercase))
                {
                    uml_Wert = Strings.Trim(Conversions.ToString(_dsDaten.Tables[0].Rows[x][1]));
                    break;
                }
            }

            return uml_Wert;

        }

        /// <summary>
        /// Decrypts the .wcf in memory and writes the result over the plain file. On a read or
        /// decrypt error (for example a padding error from a wrong key) it returns and leaves any
        /// existing plain file as it is.
        /// </summary>
        private void datei_entschluesseln(string dateiname)
        {
            CryptoStream objXKoder;
            ICryptoTransform objICrypto;
            byte[] buffer;
            SymmetricAlgorithm objTripleDes;
            MemoryStream objMemoryStream;
            if (verschluesseln)
            {
                string dateiname_wcf = dateiname + ".wcf";
                // Without a .wcf nothing happens, and pruefen reads whatever plain file is there.
                if (File.Exists(dateiname_wcf))
                {
                    try
                    {
                        // Zu verarbeitende Daten in die Buffer-Variable kopieren.
                        buffer = File.ReadAllBytes(dateiname_wcf);
                    }
                    catch (Exception ex)
                    {
                        return;
                    }

                    try
                    {
                        // Objekte für die Entschlüsselung instanzieren
                        objTripleDes = new TripleDESCryptoServiceProvider();
                        objTripleDes.Key = Convert.FromBase64String(crypt_key);
                        objTripleDes.IV = Convert.FromBase64String(crypt_iv);
                        // Und Datenstrom für das Entschlüsseln öffnen
                        objICrypto = objTripleDes.CreateDecryptor(objTripleDes.Key, objTripleDes.IV);
                        objMemoryStream = new MemoryStream();
                        objXKoder = new CryptoStream(objMemoryStream, objICrypto, CryptoStreamMode.Write);
                        // Daten schreiben
                        objXKoder.Write(buffer, 0, buffer.Length);
                        // Entschlüsselungsvorgang beenden    
                        objXKoder.FlushFinalBlock();
                        // Datenstrom schließen
                        objXKoder.Close();
                    }
                    catch (Exception ex)
                    {
                        return;
                    }

                    if (File.Exists(dateiname))
                    {
                        try
                        {
                            // Kill throws on a missing or locked file; that is ignored, and
                            // WriteAllBytes below overwrites in either case.
                            Microsoft.VisualBasic.FileSystem.Kill(dateiname);
                        }
                        catch (Exception ex)
                        {
                        }
                    }
                    // An exception here is not caught and reaches pruefen's outer catch, which
                    // returns false.
                    File.WriteAllBytes(dateiname, objMemoryStream.ToArray());
                }
            }
        }

        /// <summary>
        /// The old .wcf is deleted first. If the plain file then cannot be read or encrypted, the
        /// method returns with no encrypted copy left.
        /// </summary>
        private void datei_verschluesseln(string dateiname)
        {
            string dateiname_wcf = dateiname + ".wcf";
            try
            {
                Microsoft.VisualBasic.FileSystem.Kill(dateiname_wcf);
            }
            catch (Exception ex)
            {
            }

            CryptoStream objXKoder;
            ICryptoTransform objICrypto;
            byte[] buffer;
            SymmetricAlgorithm objTripleDes;
            MemoryStream objMemoryStream;

            try
            {
                // Zu verarbeitende Daten in die Buffer-Variable kopieren.
                buffer = File.ReadAllBytes(dateiname);
            }
            catch (Exception ex)
            {
                return;
            }


            try
            {
                // Objekte für die Verschlüsselung instanzieren
                objTripleDes = new TripleDESCryptoServiceProvider();
                objTripleDes.Key = Convert.FromBase64String(crypt_key);
                objTripleDes.IV = Convert.FromBase64String(crypt_iv);
                // Und Datenstrom für das Verschlüsseln öffnen
                objICrypto = objTripleDes.CreateEncryptor(objTripleDes.Key, objTripleDes.IV);
                objMemoryStream = new MemoryStream();
                objXKoder = new CryptoStream(objMemoryStream, objICrypto, CryptoStreamMode.Write);
                // Daten schreiben
                objXKoder.Write(buffer, 0, buffer.Length);
                // Verschlüsselungsvorgang beenden    
                objXKoder.FlushFinalBlock();
                // Datenstrom schließen
                objXKoder.Close();
            }
            catch (Exception ex)
            {
                return;
            }


            // The encrypted copy is written before the plain file is deleted. A write failure here
            // is not caught and reaches the caller, leaving the plain file in place.
            File.WriteAllBytes(dateiname_wcf, objMemoryStream.ToArray());

            try
            {
                Microsoft.VisualBasic.FileSystem.Kill(dateiname); // Rohdatei löschen.
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Replaces the referenced DataSet with one table "daten" holding two string columns. Other
        /// methods address these columns by index: 0 is the key, 1 is the value.
        /// </summary>
        private void ds_erstell(ref DataSet ds_daten)
        {
            ds_daten = new DataSet();
            _dt_table = new DataTable("daten");

            _ds_spalte = new DataColumn();
            _ds_spalte.DataType = Type.GetType("System.String");
            _ds_spalte.ColumnName = "Schlüssel";
            _ds_spalte.ReadOnly = false;
            _ds_spalte.Unique = false;
            _dt_table.Columns.Add(_ds_spalte);

            _ds_spalte = new DataColumn();
            _ds_spalte.DataType = Type.GetType("System.String");
            _ds_spalte.ColumnName = "Wert";
            _ds_spalte.ReadOnly = false;
            _ds_spalte.Unique = false;
            _dt_table.Columns.Add(_ds_spalte);

            ds_daten.Tables.Add(_dt_table);
        }
    }
}
