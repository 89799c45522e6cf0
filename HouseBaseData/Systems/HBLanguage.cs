/*
 * Language entries are stored as subnodes of System\Languages, each holding a Description. FindAll
 * makes sure DE, EN and FR exist, creating any missing one on disk with a default description. It
 * then appends every other language subnode.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace HouseBaseData.Systems
{
  public class HBLanguage : HBNode
  {

    public HBLanguage()
      : base(Path.Combine(HouseBaseRoot, "System", "Languages"))
    {
    }

    public HBLanguage(string language)
      : base(Path.Combine(HouseBaseRoot, "System", "Languages", language))
    {
    }

    public string TwoLetterLanguage
    {
      // The node's own folder name, upper-cased: "de" becomes "DE".
      get { return EntryName.ToUpper(); ;}
    }

    public string Description
    {
      get { return ReadText("Description", ""); }
      set { WriteText("Description", value); }
    }

    public static List<HBLanguage> FindAll()
    {
      List<HBLanguage> result = new List<HBLanguage>();
      HBLanguage lilRoot = new HBLanguage();

      HBLanguage langDe = new HBLanguage("DE");
      // Building the list writes to disk whenever one of the default languages is missing.
      if (!langDe.Exists())
      {
        langDe.MakePath();
        langDe.WriteText("Description", "Deutsch");
      }
      result.Add(langDe);

      HBLanguage langEn = new HBLanguage("EN");
      if (!langEn.Exists())
      {
        langEn.MakePath();
        langEn.WriteText("Description", "English");
      }
      result.Add(langEn);

      HBLanguage langFr = new HBLanguage("FR");
      if (!langFr.Exists())
      {
        langFr.MakePath();
        langFr.WriteText("Description", "Français");
      }
      result.Add(langFr);

      // The three defaults come first in fixed order. Folders with matching names are skipped
      // case-insensitively so they are not listed twice.
      foreach (HBNode node in lilRoot.SubNodes)
      {
        if (node.EntryName.Equals("DE", StringComparison.CurrentCultureIgnoreCase) ||
            node.EntryName.Equals("EN", StringComparison.CurrentCultureIgnoreCase) ||
            node.EntryName.Equals("FR", StringComparison.CurrentCultureIgnoreCase))
        {
          continue;
        }
        else
        {
          HBLanguage p = new HBLanguage(node.EntryName);
          result.Add(p);
        }
      }
      return result;
    }
  }
}
