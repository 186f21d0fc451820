using System;
using System.Linq;
using System.Net.Sockets;

namespace JallaTor
{
    public class KaNest
    {
        //----------------------------------
        // Global variable declarations here
        //----------------------------------

        private string _ip;
        public string IP
        {
            get { return _ip; }
            set { _ip = value; }
        }

        private int _port;
        public int Port
        {
            get { return _port; }
            set { _port = value; }
        }

        //---------------------
        public KaNest()
        {
            InitializeKaNest();
        }

        //---------------------
        public KaNest(string argIP, int argPort)
        {
            this.IP = argIP;
            this.Port = argPort;
        }

        //---------------------
        public int Connect(ref TcpClient client, out string resultMsg)
        {
            int result = 0;
            client = new TcpClient();
            resultMsg = string.Empty;
            try
            {
                client.Connect(this.IP, this.Port);
            }
            catch (Exception exp)
            {
                // The failed client is closed and dropped so that callers see null and status 1
                // together with the message.
                client.Close();
                client = null;
                result = 1;
                resultMsg = "An error occurs when trying to connect to the KaNest server (IP: " + this.IP + " Port: " + this.Port.ToString() + "). Error: " + exp.Message;
            }

            return result;
        }

        //-------------------
        public int Send(byte[] cmdBuffer, out string respMsg, out string resultMsg)
        {
            int intRcv = 0, ret = 0, respLen = 0;
            string[] hexaStr = null;
            TcpClient client = null;
            NetworkStream stream = null;

            respMsg = string.Empty;
            resultMsg = string.Empty;
            ret = Connect(ref client, out resultMsg);
            if (ret == 0)
            {
                // Send Request
                stream = client.GetStream();
                stream.Write(cmdBuffer, 0, cmdBuffer.Length);

                // Receive Response
                cmdBuffer = new Byte[1024];
                // The read waits at most ten seconds; a timeout is caught below, sets the status
                // to 1 and keeps the message.
                stream.ReadTimeout = 10000;
                try
                {
                    // The first read; the rest of a reply that comes in several packets is read
                    // below, once its length is known. A connection closed with no reply is an error.
                    intRcv = stream.Read(cmdBuffer, 0, cmdBuffer.Length);
                    if (intRcv == 0)
                        throw new System.IO.EndOfStreamException();
                }
                catch (Exception exp)
                {
                    client = null;
                    ret = 1;
                    resultMsg = ReadErrorMessage(exp);
                }

                // Parsing runs only on bytes received, so nothing is returned after a read timeout.
                if (intRcv >= 1)
                {
                    int seg = 0, lenHex = 0;
                    string size = null;
                    int arrLen = 0;
                    int recvLen = 1;

                    // If the first byte is not 0x70, arrLen and recvLen stay 0 and 1, so the first
                    // two bytes of the buffer are returned.
                    if (cmdBuffer[0] == 0x70)
                    {
                        // When the high bit of the byte after the 0x70 tag is set, its low seven
                        // bits give how many following bytes hold the length, most significant
                        // first. Otherwise that byte is the length itself, from 0 to 127.
                        lenHex = cmdBuffer[recvLen] & 0x80;
                        if (lenHex == 0x80)
                        {
                            seg = cmdBuffer[recvLen] & 0x7f;
                            recvLen++;
                            for (int i = 0; i < seg; i++)
                            {
                                size += cmdBuffer[recvLen].ToString("X2");
                                recvLen++;
                            }
                            arrLen = int.Parse(size, System.Globalization.NumberStyles.HexNumber);
                            recvLen--;
                        }
                        else
                        {
                            arrLen = cmdBuffer[recvLen] & 0x7F;
                        }
                    }

                    // The reply keeps the header bytes plus the declared body length; the loop
                    // below emits respLen + 1 bytes because it runs while respLen is still zero.
                    // Example: 70 82 01 04 gives arrLen 260, recvLen 3, so 264 hex bytes are
                    // written.
                    respLen = arrLen + recvLen;
                    // The reply is read on until its declared length is in, in a larger buffer
                    // where it needs one; a reply that stops short is an error, and only the bytes
                    // received are returned.
                    if (respLen >= cmdBuffer.Length)
                        Array.Resize(ref cmdBuffer, respLen + 1);
                    try
                    {
                        while (intRcv <= respLen)
                        {
                            int n = stream.Read(cmdBuffer, intRcv, respLen + 1 - intRcv);
                            if (n == 0)
                                throw new System.IO.EndOfStreamException();
                            intRcv += n;
                        }
                    }
                    catch (Exception exp)
                    {
                        ret = 1;
                        resultMsg = ReadErrorMessage(exp);
                    }
                    hexaStr = BitConverter.ToString(cmdBuffer, 0, intRcv).Split('-');
                    foreach (String currStr in hexaStr)
                    {
                        if (respLen >= 0)
                        {
                            respMsg += currStr + " ";
                            respLen--;
                        }
                        else
                        {
                            break;
                        }
                    }
                }
            }

            if (client != null) client.Close();
            if (stream != null) stream.Close();

            client = null;
            stream = null;
            hexaStr = null;
            return ret;
        }

        /// <summary>
        /// The message of a reply that did not come in whole: the first read and the rest-read
        /// report it alike.
        /// </summary>
        private string ReadErrorMessage(Exception exp)
        {
            return "An error occurs while waiting for response from KaNest server (IP: " + this.IP + " Port: " + this.Port.ToString() + "). Error: " + exp.Message;
        }

        //-------------------------------------
        private void InitializeKaNest()
        {
            
        }
    }
}
