// Client script of DynForm.aspx: the delete confirmation, the group and question buttons (divLinks)
// beside the part of the preview that is clicked, and the Other caption while Other is required.
function deleteConfirm() {
    return confirm('Are you sure you want to delete it?');
}

function showOtherCaption() {
    var check = document.getElementById('chkOtherReq');
    if (check) document.getElementById('txtOtherCaption').style.display = check.checked ? '' : 'none';
}

// ASP.NET AJAX calls pageLoad after the page loads and after each partial update.
function pageLoad() {
    showOtherCaption();
}

document.addEventListener('click', function (e) {
    if (e.target.id === 'chkOtherReq') return showOtherCaption();
    var part = e.target.closest('[data-item],[data-group]');
    if (!part) return;
    var item = part.getAttribute('data-item');
    document.getElementById('hdnItemCode').value = item || '';
    document.getElementById('hdnGroupCode').value = item ? '' : part.getAttribute('data-group');
    var links = document.getElementById('divLinks');
    var buttons = links.getElementsByTagName('input');
    for (var i = 0; i < buttons.length; i++) {
        var itemButton = buttons[i].id === 'imgbtnEditItem' || buttons[i].id === 'imgbtnDeleteItem';
        if (buttons[i].type === 'image') buttons[i].style.display = itemButton === !!item ? '' : 'none';
    }
    links.style.display = 'block';
    var rect = part.getBoundingClientRect();
    links.style.top = (rect.top + window.pageYOffset) + 'px';
    links.style.left = (rect.right + window.pageXOffset - links.offsetWidth) + 'px';
});
