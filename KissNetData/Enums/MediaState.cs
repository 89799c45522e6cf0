namespace KissNetData.Enums
{
    /// <summary>
    /// What a media tube reports in a media change event; sent by name.
    /// </summary>
    public enum MediaState
    {
        SYS_SOUND_VOLUME,
        SYS_SOUND_BALANCE,
        SYS_SOUND_TREBLES,
        SYS_SOUND_BASS,
        SYS_SOUND_MIDDLE,
        SYS_SOUND_MUTE,
        SYS_SOUND_SHUFFLE,
        SYS_SOUND_REPEAT,
        SYS_SOUND_PLAY_ACTIVE,
        SYS_SOUND_PLAY_PAUSED,
        SYS_SOUND_NOT_PLAYING,
        SYS_SOUND_NOW_PLAYING,
        SYS_SOUND_FAVORITES,
        SYS_SOUND_PLAYLISTS,
        SYS_SOUND_RADIOLISTS,
        SYS_SOUND_SOURCES,
        SYS_SOUND_ERROR
    }
}
