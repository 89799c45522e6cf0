namespace KissNetData.Enums
{
    /// <summary>
    /// Commands to a media tube; sent by name.
    /// </summary>
    public enum MediaCommand
    {
        SYS_SOUND_PLAY,
        SYS_SOUND_STOP,
        SYS_SOUND_PAUSE,
        SYS_SOUND_NEXT,
        SYS_SOUND_NEXT_SKIP,
        SYS_SOUND_PREV_SKIP,
        SYS_SOUND_PLAYLIST_NEXT,
        SYS_SOUND_PLAYLIST_PREV,
        SYS_SOUND_VOLUME_SET,
        SYS_SOUND_TREBLES_SET,
        SYS_SOUND_BALANCE_SET,
        SYS_SOUND_BASS_SET,
        SYS_SOUND_MIDDLE_SET,
        SYS_SOUND_MUTE_SET,
        SYS_SOUND_AUDIOSTREAM_RADIO,
        SYS_SOUND_LIST_RADIO,
        SYS_SOUND_LIST_FAVORITES,
        SYS_SOUND_LIST_PLAYLIST,
        SYS_SOUND_LIST_SOURCES
    }
}
