/*
 * Holds five serial port settings as text, each behind a plain get/set property, and nothing here
 * parses or checks them.
 */
using System;

namespace JallaTor
{
    /// <summary>
    /// The contactless reader's serial port settings, kept as the text stored for the device.
    /// </summary>
    public class VivoPayContactless
    {
        /// <summary>
        /// Every backing field starts as an empty string, so a new instance reports empty text
        /// rather than null until a caller sets a value.
        /// </summary>
        private string portName = "";
        public string PortName
        {
            get { return portName; }
            set { portName = value; }
        }

        private string baudRate = "";
        public string BaudRate
        {
            get { return baudRate; }
            set { baudRate = value; }
        }

        private string dataBits = "";
        public string DataBits
        {
            get { return dataBits; }
            set { dataBits = value; }
        }

        private string stopBits = "";
        public string StopBits
        {
            get { return stopBits; }
            set { stopBits = value; }
        }

        private string parity = "";
        public string Parity
        {
            get { return parity; }
            set { parity = value; }
        }
    }
}
