/*
 * Loads a delimited text file into a DataTable: the first line gives the column names, each later
 * line becomes one row, and double quotes at either end are trimmed from every name and value.
 * Splitting is plain, so a delimiter inside quotes still splits the field. Any exception, such as
 * a missing file, an empty file or duplicate column names, is shown in a message box and the
 * method returns null.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;

namespace ESV1.Core.Helper
{
    public class CSVHelper
    {
        public DataTable ConvertCSVToDataTable(string filePath, char delimiter)
        {
            try
            {
                var delimiterAsString = new char[] { delimiter };
                
                // A byte order mark in the file takes precedence over Encoding.Default.
                using var sr = new StreamReader(filePath, Encoding.Default, true);
                string headerLine = sr.ReadLine();

                var headers = headerLine.Split(delimiterAsString, System.StringSplitOptions.None);
                DataTable dt = new DataTable();

                foreach (var header in headers)
                {
                    dt.Columns.Add(header.Trim("\"".ToCharArray()));
                }

                while (!sr.EndOfStream)
                {
                    var rows = new List<string>();
                    rows = sr.ReadLine().Split(delimiterAsString, StringSplitOptions.None).ToList();
                    DataRow dr = dt.NewRow();
                    for (int i = 0; i <= headers.Length - 1; i++)
                    {
                        if(i>rows.Count-1)
                            rows.Add("KEINE DATEN IN QUELLE");
                        dr[i] = rows[i].Trim("\"".ToCharArray());
                    }

                    dt.Rows.Add(dr);
                }

                return dt;
            }
            catch (Exception ex)
            {
                Fehler_anzeigen(ex.Message);
                return null;
            }
        }

        // Mono has no WPF: the message box stands in a method of its own, so that reading a file
        // does not need PresentationFramework, only showing an error does.
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private static void Fehler_anzeigen(string text) => MessageBox.Show(text);
    }
}
