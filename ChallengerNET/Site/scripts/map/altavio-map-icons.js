/*
 * altavio-map-icons.js: the map symbols' pictures, for the pages that load it (ShowMap.aspx, ConfigScene.aspx).
 * The map's icon controls (UserControls/Map/*: 087's and 003's MapMeteoControl) send each symbol's picture
 * hidden (display:none) and mark it with info="type|path"; this shows every such picture once the page
 * and each partial postback has loaded, so the symbol takes the picture's size at its place.
 */

function showMapIcons() {
    var images = document.querySelectorAll('img[info]');
    for (var i = 0; i < images.length; i++) {
        if (images[i].style.display === 'none') images[i].style.display = 'table';
    }
}

if (window.Sys && Sys.Application) {
    Sys.Application.add_load(showMapIcons);
} else {
    document.addEventListener('DOMContentLoaded', showMapIcons);
}
