// A plain stand-in for Outlook, written for this project: Outlook is a host program and isn't rebuilt.
// Its contacts folder holds the contacts of the CSV file that the user names in the environment
// variable FUNDRAISING_OUTLOOK_CONTACTS (UTF-8; the first line names ContactItem properties such as
// FirstName,LastName,Email1Address; fields may be quoted with "" as in ordinary CSV). No contacts
// are built in: without that file there is no Outlook, and new ApplicationClass() throws.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.CompilerServices;
using System.Text;
using Microsoft.VisualBasic.FileIO;

namespace Microsoft.Office.Interop.Outlook
{
    public enum OlDefaultFolders { olFolderContacts }

    public class ApplicationClass
    {
        const string ContactsVariable = "FUNDRAISING_OUTLOOK_CONTACTS";

        readonly List<ContactItem> contacts = new List<ContactItem>();

        public ApplicationClass()
        {
            string path = Environment.GetEnvironmentVariable(ContactsVariable);
            if (string.IsNullOrEmpty(path))
                throw new InvalidOperationException("Outlook is not available: " + ContactsVariable + " names no contacts file.");
            if (!File.Exists(path))
                throw new FileNotFoundException("Outlook is not available: the contacts file was not found.", path);

            using (TextFieldParser csv = new TextFieldParser(path, Encoding.UTF8))
            {
                csv.SetDelimiters(",");
                string[] header = csv.ReadFields();
                while (!csv.EndOfData)
                {
                    string[] row = csv.ReadFields();
                    ContactItem contact = new ContactItem();
                    for (int c = 0; c < header.Length && c < row.Length; c++)
                        contact.Fields[header[c].Trim()] = row[c];
                    contacts.Add(contact);
                }
            }
        }

        public NameSpace GetNamespace(string type)
        {
            if (!string.Equals(type, "MAPI", StringComparison.OrdinalIgnoreCase))
                throw new ArgumentException("Only the MAPI namespace is available.", "type");
            return new NameSpace(contacts);
        }
    }

    public class NameSpace
    {
        readonly List<ContactItem> contacts;

        internal NameSpace(List<ContactItem> contacts) { this.contacts = contacts; }

        public MAPIFolder GetDefaultFolder(OlDefaultFolders folderType)
        {
            if (folderType != OlDefaultFolders.olFolderContacts)
                throw new ArgumentException("Only the contacts folder is available.", "folderType");
            return new MAPIFolder(contacts);
        }
    }

    public class MAPIFolder
    {
        readonly List<ContactItem> contacts;

        internal MAPIFolder(List<ContactItem> contacts) { this.contacts = contacts; }

        public Items Items { get { return new Items(contacts); } }
    }

    // GetFirst starts at the first contact, GetNext gives the one after the last given, and both
    // return null past the end, so a GetFirst/GetNext loop sees every contact once.
    public class Items
    {
        readonly List<ContactItem> contacts;
        int next;

        internal Items(List<ContactItem> contacts) { this.contacts = contacts; }

        public int Count { get { return contacts.Count; } }

        public object GetFirst()
        {
            next = 0;
            return GetNext();
        }

        public object GetNext()
        {
            if (next >= contacts.Count) return null;
            return contacts[next++];
        }
    }

    // A field that the file does not give reads as "".
    public class ContactItem
    {
        internal readonly Dictionary<string, string> Fields = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        string Get([CallerMemberName] string name = null)
        {
            string value;
            return Fields.TryGetValue(name, out value) ? value : "";
        }

        public string FirstName { get { return Get(); } }
        public string MiddleName { get { return Get(); } }
        public string LastName { get { return Get(); } }
        public string Email1Address { get { return Get(); } }
        public string PrimaryTelephoneNumber { get { return Get(); } }
        public string HomeTelephoneNumber { get { return Get(); } }
        public string HomeAddress { get { return Get(); } }
        public string MailingAddress { get { return Get(); } }
        public string HomeAddressCity { get { return Get(); } }
        public string HomeAddressState { get { return Get(); } }
        public string HomeAddressPostalCode { get { return Get(); } }
        public string HomeAddressCountry { get { return Get(); } }
    }
}
