// Stand-in for the postcode lookup web service reached by the LookupUK proxy of 036 and 037.
// It answers, over HTTP SOAP 1.1 (namespace PostcodeAnywhere2), the lookups FinderUK makes:
// the *_DataSet searches (a table of ID and DESCRIPTION rows) and FetchAddress (AddressResults),
// searching the small address file addresses.csv. Unknown operations get a SOAP fault.
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Serialization;

namespace PostcodeLookup
{
    [XmlType(Namespace = Lookup.Ns)]
    public class Address
    {
        public string Id, OrganisationName, Line1, Line2, Line3, Line4, Line5, PostTown, County, Postcode;
    }

    [XmlType(Namespace = Lookup.Ns)]
    public class AddressResults
    {
        public bool IsError;
        public int ErrorNumber;
        public string ErrorMessage;
        public Address[] Results;
    }

    public class Lookup
    {
        public const string Ns = "PostcodeAnywhere2";
        readonly List<Address> addresses;

        public Lookup(string file)
        {
            addresses = File.ReadAllLines(file).Skip(1).Where(l => l.Trim() != "").Select(l =>
            {
                var f = l.Split(',');
                return new Address { Id = f[0], OrganisationName = f[1], Line1 = f[2], Line2 = f[3], Line3 = f[4], PostTown = f[5], County = f[6], Postcode = f[7] };
            }).ToList();
        }

        static string Norm(string s) => (s ?? "").Replace(" ", "").ToUpperInvariant();
        static bool Has(string field, string part) => part == null || part.Trim() == "" || (field ?? "").IndexOf(part.Trim(), StringComparison.OrdinalIgnoreCase) >= 0;
        static string Outcode(string postcode) => (postcode ?? "").Trim().Split(' ')[0].ToUpperInvariant();
        static string Street(Address a) => new[] { a.Line1, a.Line2 }.Select(StreetName).FirstOrDefault(s => s != "") ?? "";
        // "12 Test Road" -> "Test Road"; a line without a house number is not a street line.
        static string StreetName(string line)
        {
            var parts = (line ?? "").Trim().Split(new[] { ' ' }, 2);
            return parts.Length == 2 && parts[0].Length > 0 && char.IsDigit(parts[0][0]) ? parts[1] : "";
        }
        static string Describe(Address a) => string.Join(", ", new[] { a.OrganisationName, a.Line1, a.Line2, a.PostTown, a.Postcode }.Where(s => !string.IsNullOrEmpty(s)));

        static DataSet Table(IEnumerable<KeyValuePair<string, string>> rows)
        {
            var ds = new DataSet("NewDataSet");
            var t = ds.Tables.Add("Data");
            t.Columns.Add("ID");
            t.Columns.Add("DESCRIPTION");
            foreach (var r in rows) t.Rows.Add(r.Key, r.Value);
            return ds;
        }
        static DataSet Addresses(IEnumerable<Address> list) => Table(list.Select(a => new KeyValuePair<string, string>(a.Id, Describe(a))));

        // Each search answers with the list the next step of FinderUK expects.
        public object Answer(string op, Dictionary<string, string> p)
        {
            string v(string k) => p.TryGetValue(k, out var s) ? s : "";
            switch (op)
            {
                case "ByPostcode_DataSet":
                    return Addresses(addresses.Where(a => Norm(a.Postcode) == Norm(v("Postcode"))));
                case "ByPostcodeFiltered_DataSet":
                    return Addresses(addresses.Where(a => Norm(a.Postcode) == Norm(v("Postcode")) && (Has(a.Line1, v("Building")) || Has(a.Line2, v("Building")))));
                case "ByOutcode_DataSet":
                    return Table(addresses.Where(a => Outcode(a.Postcode) == Outcode(v("Outcode"))).Select(a => a.PostTown).Distinct()
                        .Select(t => new KeyValuePair<string, string>(Outcode(v("Outcode")) + "|" + t, t)));
                case "ByLocalityKey_DataSet":
                    {
                        var k = v("LocalityKey").Split('|');
                        return Table(addresses.Where(a => k.Length == 2 && Outcode(a.Postcode) == k[0] && a.PostTown == k[1] && Street(a) != "")
                            .Select(a => Street(a) + "|" + a.PostTown).Distinct().Select(s => new KeyValuePair<string, string>(s, s.Replace("|", ", "))));
                    }
                case "ByStreet_Dataset":
                    return Table(addresses.Where(a => Street(a) != "" && Has(Street(a), v("Street")) && Has(a.PostTown, v("Town")))
                        .Select(a => Street(a) + "|" + a.PostTown).Distinct().Select(s => new KeyValuePair<string, string>(s, s.Replace("|", ", "))));
                case "ByStreetKey_DataSet":
                    {
                        var k = v("StreetKey").Split('|');
                        return Addresses(addresses.Where(a => k.Length == 2 && Street(a) == k[0] && a.PostTown == k[1]));
                    }
                case "ByStreetFiltered_Dataset":
                    return Addresses(addresses.Where(a => Street(a) != "" && Has(Street(a), v("Street")) && Has(a.PostTown, v("Town")) && (Has(a.Line1, v("Building")) || Has(a.Line2, v("Building")))));
                case "ByBuilding_Dataset":
                    return Addresses(addresses.Where(a => (Has(a.Line1, v("Building")) || Has(a.Line2, v("Building"))) && Has(a.PostTown, v("Town"))));
                case "ByOrganisation_DataSet":
                    return Addresses(addresses.Where(a => (a.OrganisationName ?? "") != "" && Has(a.OrganisationName, v("Organisation")) && Has(a.PostTown, v("Town"))));
                case "Cleanse_DataSet":
                    return Addresses(addresses.Where(a => (v("Postcode") == "" || Norm(a.Postcode) == Norm(v("Postcode"))) && Has(Street(a), v("Street"))
                        && Has(a.OrganisationName, v("Organisation")) && (Has(a.Line1, v("Building")) || Has(a.Line2, v("Building"))) && Has(a.PostTown, v("Town"))));
                case "FetchAddress":
                    {
                        var found = addresses.Where(a => a.Id == v("Id")).ToArray();
                        return found.Length == 0
                            ? new AddressResults { IsError = true, ErrorNumber = 1, ErrorMessage = "No address with the Id " + v("Id") }
                            : new AddressResults { Results = found };
                    }
                default:
                    return null;
            }
        }
    }

    public static class Program
    {
        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8089;
            var lookup = new Lookup(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "addresses.csv"));
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("Postcode lookup stand-in listening on http://127.0.0.1:" + port + "/uk/lookup.asmx");
            while (true)
            {
                var ctx = listener.GetContext();
                try { Handle(lookup, ctx); }
                catch (Exception ex) { Console.Error.WriteLine(ex); }
                finally { ctx.Response.Close(); }
            }
        }

        static void Handle(Lookup lookup, HttpListenerContext ctx)
        {
            var doc = new XmlDocument();
            doc.Load(ctx.Request.InputStream);
            var body = doc.GetElementsByTagName("Body", "http://schemas.xmlsoap.org/soap/envelope/")[0];
            var call = body?.ChildNodes.OfType<XmlElement>().FirstOrDefault();
            var op = call?.LocalName ?? "";
            var p = call?.ChildNodes.OfType<XmlElement>().ToDictionary(e => e.LocalName, e => e.InnerText) ?? new Dictionary<string, string>();
            var answer = op == "" ? null : lookup.Answer(op, p);

            var buffer = new MemoryStream();
            var w = XmlWriter.Create(buffer, new XmlWriterSettings { Encoding = new UTF8Encoding(false) });
            w.WriteStartDocument();
            w.WriteStartElement("soap", "Envelope", "http://schemas.xmlsoap.org/soap/envelope/");
            w.WriteStartElement("soap", "Body", "http://schemas.xmlsoap.org/soap/envelope/");
            if (answer == null)
            {
                ctx.Response.StatusCode = 500;
                w.WriteStartElement("soap", "Fault", "http://schemas.xmlsoap.org/soap/envelope/");
                w.WriteElementString("faultcode", "soap:Client");
                w.WriteElementString("faultstring", "Operation not served by the postcode lookup stand-in: " + op);
                w.WriteEndElement();
            }
            else
            {
                w.WriteStartElement(op + "Response", Lookup.Ns);
                if (answer is DataSet ds)
                {
                    w.WriteStartElement(op + "Result", Lookup.Ns);
                    ((IXmlSerializable)ds).WriteXml(w);
                    w.WriteEndElement();
                }
                else
                {
                    var ser = new XmlSerializer(answer.GetType(), new XmlRootAttribute(op + "Result") { Namespace = Lookup.Ns });
                    var ns = new XmlSerializerNamespaces();
                    ns.Add("", Lookup.Ns);
                    ser.Serialize(w, answer, ns);
                }
                w.WriteEndElement();
            }
            w.WriteEndElement();
            w.WriteEndElement();
            w.WriteEndDocument();
            w.Flush();
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            var bytes = buffer.ToArray();
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
        }
    }
}
