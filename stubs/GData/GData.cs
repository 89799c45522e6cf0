// Stands for the Google GData client library (Google.GData.Client, Google.GData.Photos, the Media RSS
// extensions) that the ralneTo switch panel (222) uses to list the photos of a Picasa Web Album. The
// library isn't served and the service is retired: this stand-in holds only the members 222 calls,
// opens no connection and finds no albums or photos.
using System;
using System.Collections;
using System.Collections.Generic;
using Google.GData.Client;
using Google.GData.Extensions.MediaRss;

namespace Google.GData.Client
{
    /// <summary>
    /// A text element of an entry, e.g. its title.
    /// </summary>
    public class AtomTextConstruct
    {
        public string Text { get; set; }
    }
}

namespace Google.GData.Extensions.MediaRss
{
    /// <summary>
    /// The media group of a photo entry.
    /// </summary>
    public class MediaGroup
    {
        public MediaContent Content { get; set; }
    }

    /// <summary>
    /// The media content element; its "url" attribute is the photo's address.
    /// </summary>
    public class MediaContent
    {
        public MediaContent()
        {
            Attributes = new Hashtable();
        }

        public Hashtable Attributes { get; private set; }
    }
}

namespace Google.GData.Photos
{
    /// <summary>
    /// The Picasa Web Albums service. There is no service here: login gives an empty token and
    /// every query answers with an empty feed.
    /// </summary>
    public class PicasaService
    {
        public PicasaService(string applicationName)
        {
        }

        public void setUserCredentials(string userName, string password)
        {
        }

        public string QueryClientLoginToken()
        {
            return string.Empty;
        }

        public void SetAuthenticationToken(string token)
        {
        }

        public PicasaFeed Query(PicasaQuery query)
        {
            return new PicasaFeed();
        }
    }

    public class PicasaQuery
    {
        /// <summary>
        /// The feed address of a user's albums. Nothing is ever fetched from it.
        /// </summary>
        public static string CreatePicasaUri(string user)
        {
            return "http://127.0.0.1/data/feed/api/user/" + user;
        }

        public Uri Uri { get; set; }

        public int NumberToRetrieve { get; set; }
    }

    public class AlbumQuery : PicasaQuery
    {
    }

    public class PhotoQuery : PicasaQuery
    {
        public PhotoQuery(string queryUri)
        {
            Uri = new Uri(queryUri);
        }
    }

    public class PicasaFeed
    {
        public PicasaFeed()
        {
            Entries = new List<PicasaEntry>();
        }

        public List<PicasaEntry> Entries { get; private set; }
    }

    /// <summary>
    /// An album (FeedUri: the feed of its photos) or a photo (Media: its content).
    /// </summary>
    public class PicasaEntry
    {
        public AtomTextConstruct Title { get; set; }

        public string FeedUri { get; set; }

        public MediaGroup Media { get; set; }
    }
}
