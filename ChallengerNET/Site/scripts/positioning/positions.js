/*
 * positions.js: the positions' client function that the item pop-up (PopUpItem) and the position tab of the
 * sensors' configuration pages (ConfigTabPosition) call, written from those callers.
 */

// Shows the address of each position marked for lookup (a "coordinates resolve" span holding "latitude,longitude")
// through the online map service's geocoder (Google Maps, whose script the pages load beside this one). Where that
// service can't be reached the positions stay as listed.
function findOutAddresses() {
    if (!window.google || !google.maps || !google.maps.Geocoder) return;
    var geocoder = new google.maps.Geocoder();
    var spans = document.querySelectorAll('.coordinates.resolve');
    for (var i = 0; i < spans.length; i++) {
        (function (span) {
            var parts = span.textContent.split(',');
            var location = { lat: parseFloat(parts[0]), lng: parseFloat(parts[1]) };
            if (isNaN(location.lat) || isNaN(location.lng)) return;
            geocoder.geocode({ location: location }, function (results, status) {
                if (status !== 'OK' || !results || !results[0]) return;
                span.textContent = results[0].formatted_address;
                span.className = span.className.replace(/\bresolve\b/, '');
            });
        })(spans[i]);
    }
}
