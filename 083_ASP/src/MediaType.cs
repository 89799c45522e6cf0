/*
 * Lists the kinds of media items: radio, music entities and Matrix, with None as the final value.
 */
using System.Linq.Expressions;
using System.Web;
using System.Web.Services;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.XPath;
using HouseBaseData;
using InterfacesAndClasses;
using ScriptRunner;

public enum MediaType
{
  Radiostation,
  RadioFavorite,
  MusicSong,
  MusicAlbum,
  MusicArtist,
  MusicPlaylist,
  Matrix,
  None
}
