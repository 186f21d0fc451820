using System;

namespace JallaTor
{
    /// <summary>
    /// The configured MICR check scanner, opened by its name.
    /// </summary>
    public class MyCheckScanner
    {
        private string checkScannerName = "";
        public string CheckScannerName
        {
            get { return checkScannerName; }
            set { checkScannerName = value; }
        }
    }
}
