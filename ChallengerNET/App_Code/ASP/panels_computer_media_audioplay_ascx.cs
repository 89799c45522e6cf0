namespace ASP
{
    /// <summary>
    /// The control class ASP.NET makes from ~/Panels/Computer/Media/AudioPlay.ascx, which the pages name as a type
    /// (the markup is not in the tree; 079_ASP/src/AudioPlay.ascx.cs builds all its controls itself); served
    /// precompiled.
    /// </summary>
    public class panels_computer_media_audioplay_ascx : global::Panels_Computer_Media_AudioPlay
    {
        public panels_computer_media_audioplay_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Media/AudioPlay.ascx";
        }
    }
}
