// Stands in for the value conversion of CookComputing.XmlRpc (XML-RPC.NET): .NET values to XML-RPC
// <value> elements and back. The stand-in server (stubs/AccessControlServer) uses it too.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Xml.Linq;

[assembly: InternalsVisibleTo("AccessControlServer")]

namespace CookComputing.XmlRpc
{
    internal static class XmlRpcValue
    {
        const string DateFormat = "yyyyMMdd'T'HH:mm:ss";

        /// <summary>Writes v as a &lt;value&gt;: structs from public properties (or a dictionary), enums by name or number.</summary>
        public static XElement ToXml(object v, EnumMapping mapping)
        {
            return new XElement("value", Inner(v, mapping));
        }

        static XElement Inner(object v, EnumMapping mapping)
        {
            if (v == null) return new XElement("nil");
            if (v is string) return new XElement("string", v);
            if (v is bool) return new XElement("boolean", (bool)v ? "1" : "0");
            if (v is Enum)
                return mapping == EnumMapping.String ? new XElement("string", v.ToString()) : new XElement("i4", Convert.ToInt32(v));
            if (v is int || v is short || v is byte) return new XElement("i4", Convert.ToInt32(v));
            if (v is long) return new XElement("i8", v);
            if (v is DateTime) return new XElement("dateTime.iso8601", ((DateTime)v).ToString(DateFormat, CultureInfo.InvariantCulture));
            if (v is byte[]) return new XElement("base64", Convert.ToBase64String((byte[])v));
            if (v is Array) return new XElement("array", new XElement("data", ((Array)v).Cast<object>().Select(o => ToXml(o, mapping))));
            // A double, decimal or any other type with no case above falls through to here, so a
            // double is written as an empty struct, since it has no public instance properties;
            // the library writes a double as <double>.
            var s = new XElement("struct");
            var dict = v as IDictionary;
            if (dict != null)
            {
                foreach (DictionaryEntry e in dict)
                    if (e.Value != null) s.Add(Member((string)e.Key, e.Value, mapping));
                return s;
            }
            foreach (var p in v.GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (!p.CanRead || p.GetIndexParameters().Length > 0) continue;
                object pv = p.GetValue(v, null);
                if (pv == null)
                {
                    if (p.IsDefined(typeof(XmlRpcNullMappingAttribute), true))
                        throw new ArgumentNullException(p.Name, "XML-RPC: null value for " + p.DeclaringType.Name + "." + p.Name);
                    continue;
                }
                var m = (XmlRpcEnumMappingAttribute)Attribute.GetCustomAttribute(p, typeof(XmlRpcEnumMappingAttribute));
                s.Add(Member(p.Name, pv, m == null ? mapping : m.Mapping));
            }
            return s;
        }

        static XElement Member(string name, object v, EnumMapping mapping)
        {
            return new XElement("member", new XElement("name", name), ToXml(v, mapping));
        }

        /// <summary>Reads a &lt;value&gt; as type t (typed arrays, structs by property name, enums by name or number);
        /// as object, arrays become object[] and structs a dictionary.</summary>
        public static object FromXml(XElement value, Type t)
        {
            var e = value.Elements().FirstOrDefault();
            string kind = e == null ? "string" : e.Name.LocalName;
            string text = e == null ? value.Value : e.Value;
            object v;
            switch (kind)
            {
                case "nil":
                    return t.IsValueType ? Activator.CreateInstance(t) : null;
                case "array":
                    var items = e.Element("data").Elements("value").ToList();
                    var et = t.IsArray ? t.GetElementType() : typeof(object);
                    var a = Array.CreateInstance(et, items.Count);
                    for (int i = 0; i < items.Count; i++) a.SetValue(FromXml(items[i], et), i);
                    return a;
                case "struct":
                    if (t == typeof(object))
                        return e.Elements("member").ToDictionary(m => (string)m.Element("name"), m => FromXml(m.Element("value"), t));
                    var o = Activator.CreateInstance(t);
                    foreach (var m in e.Elements("member"))
                    {
                        var p = t.GetProperty((string)m.Element("name"), BindingFlags.Public | BindingFlags.Instance);
                        if (p != null && p.CanWrite) p.SetValue(o, FromXml(m.Element("value"), p.PropertyType), null);
                    }
                    return o;
                case "base64":
                    return Convert.FromBase64String(text);
                case "dateTime.iso8601":
                    v = DateTime.ParseExact(text.Trim(), DateFormat, CultureInfo.InvariantCulture);
                    break;
                case "boolean":
                    v = text.Trim() == "1";
                    break;
                case "i8":
                    v = long.Parse(text, CultureInfo.InvariantCulture);
                    break;
                case "i4":
                case "int":
                    v = int.Parse(text, CultureInfo.InvariantCulture);
                    break;
                default:
                    v = text;
                    break;
            }
            if (t.IsEnum) return v is string ? Enum.Parse(t, (string)v) : Enum.ToObject(t, v);
            return t == typeof(object) ? v : Convert.ChangeType(v, t, CultureInfo.InvariantCulture);
        }
    }
}
