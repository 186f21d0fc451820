using System;
using System.IO;
using Xunit;

namespace JallaTor.Tests
{
    public class MyPrinterTests : IDisposable
    {
        private string dir = Path.Combine(Path.GetTempPath(), "stario-" + Guid.NewGuid().ToString("N"));

        public MyPrinterTests()
        {
            Environment.SetEnvironmentVariable("STARIO_OUTPUT_DIR", dir);
        }

        public void Dispose()
        {
            Directory.Delete(dir, true);
        }

        private string Print(string printerName, string portName, bool merchant, bool customer, string portFile)
        {
            MyPrinter printer = new MyPrinter();
            printer.PrinterName = printerName;
            printer.PortName = portName;
            printer.PrintMerchant = merchant;
            printer.PrintCustomer = customer;
            printer.Company = new Company { Name = "Corner Shop", Address = "1 Main St", City = "Springfield", State = "IL", Zip = "62701", Phone = "555-0100" };
            printer.Transaction = new Transaction("REF123", "12.50", "AUTH9", "", "", "", "", "Pat Doe", "", "", "", "", "INV7", "", "", "Approved", "1.00", "", "1/2/2026 3:04:05 PM", "", "Check", "clerk");
            printer.printReceipts();
            return File.ReadAllText(Path.Combine(dir, portFile));
        }

        [Theory]
        [InlineData(true, false)]
        [InlineData(false, true)]
        [InlineData(true, true)]
        public void PrintsTheChosenCopies(bool merchant, bool customer)
        {
            string printed = Print("Star TSP143", "127.0.0.1", merchant, customer, "TCP_127.0.0.1");

            Assert.Equal(merchant, printed.Contains("MERCHANT COPY"));
            Assert.Equal(customer, printed.Contains("CUSTOMER COPY"));
            Assert.Equal(merchant, printed.Contains("X____"));
            Assert.Equal((merchant ? 1 : 0) + (customer ? 1 : 0), printed.Split('\x1b').Length - 1);
        }

        [Fact]
        public void ReceiptHoldsCompanyHeaderAndTransaction()
        {
            string printed = Print("Star TSP143", "127.0.0.1", false, true, "TCP_127.0.0.1");

            Assert.StartsWith("Corner Shop\n1 Main St\nSpringfield, IL 62701\n555-0100\n", printed);
            Assert.Contains("Ref #: REF123\n", printed);
            Assert.Contains("Amount: 12.50\n", printed);
            Assert.Contains("Tax: 1.00\n", printed);
            Assert.Contains("Type: Check\n", printed);
        }

        [Fact]
        public void OtherPrinterUsesItsPortName()
        {
            string printed = Print("Receipt Printer", "COM1", true, false, "COM1");

            Assert.Contains("MERCHANT COPY", printed);
        }
    }
}
