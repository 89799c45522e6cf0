/*
 * The site's settings for jscolor, appended to scripts/jscolor/jscolor.js by the build: the product's colour
 * boxes are text boxes of class "color" (UserControls/Config/ColorControl.ascx and the pages' own), and its
 * data keep a colour as six hex digits without "#" (e.g. 0D6EFF).
 */
(function (jscolor) {
    // The pages and controls may load jscolor.js more than once: the first copy is the one in use, and the boxes
    // it takes keep their class (not "jscolor", which a later copy would take again with its own settings).
    if (!jscolor || jscolor.initOnce) return;
    jscolor.lookupClass = 'color';
    jscolor.className = 'color';
    jscolor.presets.default = { format: 'hex', hash: false, required: false };
    // jscolor's own init runs once; the pages call it again after a partial postback for the boxes it brought.
    jscolor.initOnce = jscolor.init;
    jscolor.init = function () {
        jscolor.initOnce();
        jscolor.install();
    };
})(window.jscolor);
