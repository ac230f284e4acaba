using System;
using System.Collections.Generic;
using System.IO;

namespace Ini
{
  /// <summary>
  /// Reads and writes the keys of an INI file: "[section]" lines, then "key = value" lines.
  /// Section and key names match ignoring case and surrounding blanks; lines without "=" (such as
  /// "#" notes) are skipped.
  /// </summary>
  public class IniFile
  {
    private string path;

    public IniFile(string INIPath)
    {
      path = INIPath;
    }

    /// <summary>
    /// Writes the key in its section, replacing its value, or adds the key (and the section).
    /// </summary>
    public void IniWriteValue(string Section, string Key, string Value)
    {
      List<string> lines = File.Exists(path) ? new List<string>(File.ReadAllLines(path)) : new List<string>();
      int keyLine, sectionEnd;
      Find(lines, Section, Key, out keyLine, out sectionEnd);
      if (keyLine >= 0)
      {
        lines[keyLine] = Key + "=" + Value;
      }
      else if (sectionEnd >= 0)
      {
        lines.Insert(sectionEnd, Key + "=" + Value);
      }
      else
      {
        lines.Add("[" + Section + "]");
        lines.Add(Key + "=" + Value);
      }
      File.WriteAllLines(path, lines.ToArray());
    }

    /// <summary>
    /// Returns the key's value with blanks trimmed, or "" when the file, section or key is absent.
    /// </summary>
    public string IniReadValue(string Section, string Key)
    {
      if (!File.Exists(path)) return "";
      List<string> lines = new List<string>(File.ReadAllLines(path));
      int keyLine, sectionEnd;
      Find(lines, Section, Key, out keyLine, out sectionEnd);
      return keyLine < 0 ? "" : lines[keyLine].Substring(lines[keyLine].IndexOf('=') + 1).Trim();
    }

    // keyLine: the key's line in the section; sectionEnd: the line after the section's last key,
    // where a new key goes. Each is -1 when not found.
    static void Find(List<string> lines, string Section, string Key, out int keyLine, out int sectionEnd)
    {
      bool inSection = false;
      keyLine = sectionEnd = -1;
      for (int i = 0; i < lines.Count; i++)
      {
        string line = lines[i].Trim();
        if (line.StartsWith("[") && line.EndsWith("]"))
        {
          inSection = Same(line.Substring(1, line.Length - 2), Section);
          if (inSection) sectionEnd = i + 1;
        }
        else if (inSection && line.Contains("="))
        {
          sectionEnd = i + 1;
          if (Same(line.Substring(0, line.IndexOf('=')), Key))
          {
            keyLine = i;
            return;
          }
        }
      }
    }

    static bool Same(string name, string wanted)
    {
      return string.Equals(name.Trim(), wanted.Trim(), StringComparison.OrdinalIgnoreCase);
    }
  }
}
