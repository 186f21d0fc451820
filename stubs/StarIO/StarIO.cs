// A plain stand-in for the Star printer SDK (StarIO) so that the program's code can run: it has
// only the members the program calls. A port is a file named after the port name (characters
// other than letters, digits, '.' and '-' become '_') in the folder named by the environment
// variable STARIO_OUTPUT_DIR (the temporary folder when unset); what is written to the port is
// appended to that file, so a printed receipt can be read.
using System;
using System.IO;
using System.Text.RegularExpressions;

namespace StarIO
{
    public interface IPort
    {
        void WritePort(byte[] data, int offset, int size);
    }

    public class Factory
    {
        public static readonly Factory I = new Factory();

        public IPort GetPort(string portName, string portSettings, int timeoutMillis)
        {
            string dir = Environment.GetEnvironmentVariable("STARIO_OUTPUT_DIR");
            if (String.IsNullOrEmpty(dir))
                dir = Path.GetTempPath();
            Directory.CreateDirectory(dir);
            return new FilePort(Path.Combine(dir, Regex.Replace(portName, "[^A-Za-z0-9.-]", "_")));
        }

        public void ReleasePort(IPort port)
        {
        }

        private class FilePort : IPort
        {
            private string path;

            public FilePort(string path)
            {
                this.path = path;
            }

            public void WritePort(byte[] data, int offset, int size)
            {
                using (FileStream fs = new FileStream(path, FileMode.Append))
                    fs.Write(data, offset, size);
            }
        }
    }
}
