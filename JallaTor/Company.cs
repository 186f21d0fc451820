using System;

namespace JallaTor
{
    /// <summary>
    /// The merchant company's record as CompanyForm edits it and receipts print it. Values are
    /// stored as given; an unset field is an empty string.
    /// </summary>
    public class Company
    {
        private string name = "";
        public string Name
        {
            get { return name; }
            set { name = value; }
        }

        private string address = "";
        public string Address
        {
            get { return address; }
            set { address = value; }
        }

        private string city = "";
        public string City
        {
            get { return city; }
            set { city = value; }
        }

        private string state = "";
        public string State
        {
            get { return state; }
            set { state = value; }
        }

        private string zip = "";
        public string Zip
        {
            get { return zip; }
            set { zip = value; }
        }

        private string phone = "";
        public string Phone
        {
            get { return phone; }
            set { phone = value; }
        }
    }
}
