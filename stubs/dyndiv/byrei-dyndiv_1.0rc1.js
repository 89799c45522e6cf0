/* Stand-in for the BYREI dynDiv drag library (byrei-dyndiv_1.0rc1.js), which is not in the tree and is served by no
   registry; only what EditMap's markup asks through its class names: a dynDiv_moveDiv element moves with the mouse and
   stays inside its dynDiv_setLimit parent, its dynDiv_resizeDiv_br child resizes it from the bottom-right corner.
   Needs jQuery, which the page loads before it. */
$(document).on('mousedown', '.dynDiv_moveDiv', function (down) {
    var div = $(this), limit = div.closest('.dynDiv_setLimit')[0], resize = $(down.target).hasClass('dynDiv_resizeDiv_br');
    var left = this.offsetLeft, top = this.offsetTop, width = div.width(), height = div.height();
    var maxX = limit.clientWidth - div.outerWidth() + width, maxY = limit.clientHeight - div.outerHeight() + height;
    function within(value, max) { return Math.max(0, Math.min(value, max)); }
    $(document).on('mousemove.dynDiv', function (move) {
        var x = move.pageX - down.pageX, y = move.pageY - down.pageY;
        if (resize)
            div.css({ width: within(width + x, maxX - left), height: within(height + y, maxY - top) });
        else
            div.css({ left: within(left + x, maxX - width), top: within(top + y, maxY - height) });
    }).one('mouseup', function () { $(document).off('mousemove.dynDiv'); });
    return false;
});
